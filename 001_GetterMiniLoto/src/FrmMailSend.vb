' Sends the current prediction results by SMTP. The load handler reads the saved mail settings,
' decrypts them into form fields and closes the form if a required value is missing. The send
' handler reads those fields, prompts for a password when a login is needed but none is saved, and
' sends the mail. The subject comes from FrmMain's labels and target text, and the body comes from
' EditResults. The form closes only after a successful send, and a failed send keeps it open for
' another try.
Option Explicit On 

Imports System
Imports System.ComponentModel
Imports System.Drawing.Text
Imports System.Net
Imports System.Net.Mail
Imports System.Reflection

Imports log4net

Public Class FrmMailSend
    ''' <summary>
    ''' Filled by the load handler and read by the send handler; -1 for port and timeout marks a
    ''' value never read, which the load check treats as missing.
    ''' </summary>
    Dim sFromAddress As String = ""
    Dim sToAddress As String = ""
    Dim sAccount As String = ""
    Dim sPassword As String = ""
    Dim sSmtp As String = ""
    Dim iPort As Integer = -1
    Dim bSavePassword As Boolean = False
    Dim bCredential As Boolean = False
    Dim iTimeout As Integer = -1
    Private ReadOnly logger As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
    '画面ロードイベント
    Private Sub FrmMailSend_Load(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim oMailSetupInfo As GL.MailSetupInfo = GL.DataUtils.XmlUtils.GetMailSetupInfo()

            ' Nothing means no settings are saved yet, so the form closes before any field is
            ' decrypted.
            If IsNothing(oMailSetupInfo) Then
                GL.MsgUtils.MsgBoxUtils.ShowWarning("メール送信設定画面にて必要な情報を設定して下さい。")
                Me.Close()
                Exit Sub
            End If

            sToAddress = GL.DataUtils.CGLSecurityUtil.Decrypt(oMailSetupInfo.ToAddress)
            sFromAddress = GL.DataUtils.CGLSecurityUtil.Decrypt(oMailSetupInfo.FromAddress)
            Me.txtToAddress.Text = sToAddress
            sSmtp = GL.DataUtils.CGLSecurityUtil.Decrypt(oMailSetupInfo.Smtp)
            iPort = oMailSetupInfo.Port
            bSavePassword = oMailSetupInfo.SavePassword
            bCredential = oMailSetupInfo.Credential
            ' Account and password are decrypted only when a login is required; otherwise they
            ' stay empty and are never passed to the client.
            If bCredential Then
                sAccount = GL.DataUtils.CGLSecurityUtil.Decrypt(oMailSetupInfo.Account)
                sPassword = GL.DataUtils.CGLSecurityUtil.Decrypt(oMailSetupInfo.Password)
            End If
            iTimeout = oMailSetupInfo.Timeout

            ' Account and password are required only when the server needs a login, and the
            ' password only when it is saved. Otherwise it is asked for at send time.
            If "".Equals(sFromAddress) Or _
               "".Equals(sToAddress) Or _
               (bCredential And "".Equals(sAccount)) Or _
               ((bCredential And bSavePassword) And "".Equals(sPassword)) Or _
               "".Equals(sSmtp) Or _
                iPort = -1 Or _
                iTimeout = -1 Then
                GL.MsgUtils.MsgBoxUtils.ShowWarning("メール送信設定画面にて必要な情報を設定して下さい。")
                Me.Close()
            End If

        Catch ex As Exception
            'xml読込失敗
            GL.MsgUtils.MsgBoxUtils.ShowError(ex)
            Me.Close()
        End Try
    End Sub
    '実行イベント
    Private Sub btnSend_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnSend.Click
        '送信用オブジェクトの生成
        Dim client As SmtpClient = New SmtpClient(sSmtp, iPort)

        '送信先アドレス
        Dim toAddress As String = Me.txtToAddress.Text
        ' Only an empty box is rejected; the address is not otherwise checked before sending. The
        ' client already exists here, so it is disposed before leaving.
        If "".Equals(toAddress) Then
            GL.MsgUtils.MsgBoxUtils.ShowWarning("送信先メールアドレスを入力して下さい。")
            client.Dispose()
            Exit Sub
        End If

        Dim oMailSetupInfo As GL.MailSetupInfo = GL.DataUtils.XmlUtils.GetMailSetupInfo()
        ' Settings are read again here. When a login is needed and the password is not saved, it
        ' is asked for on every send, and Cancel stops without sending.
        If bCredential And Not (oMailSetupInfo.SavePassword) Then
            If FrmPassword.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                client.Dispose()
                Exit Sub
            End If
            ' The entered password replaces the field only for this send path; the saved settings
            ' are not changed.
            sPassword = FrmPassword.Password
        End If

        Try
            ' Send blocks the UI thread, so the wait cursor shows until Finally restores it and
            ' disposes the client on both success and failure.
            Cursor.Current = Cursors.WaitCursor

            If bCredential Then '認証が必要
                client.Credentials = New NetworkCredential(sAccount, sPassword)
            End If
            ' Passed unchanged as SmtpClient.Timeout, which is in milliseconds.
            client.Timeout = iTimeout
            client.Send(sFromAddress, toAddress, _
                        String.Concat(FrmMain.Label1.Text, FrmMain.txtTarget.Text, FrmMain.Label2.Text), _
                        EditResults())
            GL.MsgUtils.MsgBoxUtils.ShowInfomation("メールを送信しました。")
            FrmPassword.Close()
            Me.Close()
        Catch ex As Exception
            ' The form stays open, so the user can correct the settings or address and press Send
            ' again.
            logger.Fatal(ex.Source, ex)
            GL.MsgUtils.MsgBoxUtils.ShowError(ex)
        Finally
            Cursor.Current = Cursors.Default
            client.Dispose()
        End Try
    End Sub
    ' キャンセルイベント
    Private Sub btnCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    'メールに設定する内容を編集する
    Private Function EditResults() As String
        ' Lays out FirstResults, read 1-based, as numbered sets of five. For example, i = 1
        ' appends " 1." and then the value padded to two characters; i = 6 starts a new line with
        ' " 2."; i = 25 appends a line break, and i = 26 adds another, so every five sets are
        ' followed by a blank line. An empty collection returns "".
        Dim i As Integer = 0
        Dim iSetNo As Integer = 1
        Dim sResults As String = ""
        With FrmMain
            For i = 1 To .getExpect.FirstResults.Count
                Select Case (i Mod 5)
                    Case 1
                        If i > 5 Then
                            sResults = String.Concat(sResults, vbCrLf)
                        End If
                        ' Padding the set number to two characters keeps " 9." and "10." aligned.
                        sResults = String.Concat(sResults, iSetNo.ToString.PadLeft(2, " "c), ".")
                        iSetNo = iSetNo + 1
                End Select
                sResults = String.Concat(sResults, " ", .getExpect.FirstResults.Item(i).ToString.PadLeft(2, " "c))
                Select Case (i Mod 25)
                    Case 0
                        sResults = String.Concat(sResults, vbCrLf)
                End Select
            Next
        End With
        EditResults = sResults
    End Function
End Class
