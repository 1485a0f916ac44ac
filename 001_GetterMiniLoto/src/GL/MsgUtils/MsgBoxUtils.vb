' Shows message boxes whose icon marks the severity: information, exclamation or critical.
Imports System.Windows.Forms

Namespace GL.MsgUtils
Public Class MsgBoxUtils

    Public Shared Sub ShowInfomation(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.Information)
    End Sub

    Public Shared Sub ShowWarning(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.Exclamation)
    End Sub

    Public Shared Sub ShowError(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.Critical)
    End Sub

    Public Shared Sub ShowError(ByVal ex As System.Exception)
        ' Shows the message, a line break, then the stack trace, which is empty for an exception
        ' that was never thrown.
        MsgBox(ex.Message & Constants.vbCrLf & ex.StackTrace, MsgBoxStyle.Critical)
    End Sub
End Class
End Namespace
