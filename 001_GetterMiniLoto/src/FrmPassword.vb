''' <summary>
''' Asks for the mail account password when it is not saved. OK and キャンセル close the dialog
''' through their DialogResult.
''' </summary>
Public Class FrmPassword

    ''' <summary>
    ''' 入力されたパスワード
    ''' </summary>
    Public ReadOnly Property Password() As String
        Get
            Return mtxtPassword.Text
        End Get
    End Property

End Class
