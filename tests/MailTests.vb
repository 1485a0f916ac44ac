Imports System.IO

Public Class MailTests
    ''' <summary>
    ''' The same port is typed into the settings form and given to smtp_server.py, so the two have
    ''' to match.
    ''' </summary>
    Private Const Port As Integer = 2526

    ''' <summary>Fills 設定 > メール送信設定 for the SMTP stand-in and saves it.</summary>
    Private Shared Sub SaveSettings(ByVal u As Ui, ByVal main As FrmMain, ByVal savePassword As Boolean)
        ' The handler is registered before the menu click that opens FrmMailSetup, and it fills
        ' the form only once that form is shown.
        u.OnShown(Of FrmMailSetup)(Sub(f)
                                       f.txtToAddress.Text = "to@example.com"
                                       f.txtFrAddress.Text = "from@example.com"
                                       f.txtSmtp.Text = "localhost"
                                       f.txtPort.Text = CStr(Port)
                                       f.ckCredential.Checked = True
                                       f.txtAccount.Text = "lotouser"
                                       f.mtxtPassword.Text = "secret"
                                       ' When this is False the password is not kept, so each send
                                       ' then asks for it through FrmPassword.
                                       f.ckSavePassword.Checked = savePassword
                                       f.btnSave.PerformClick()
                                   End Sub)
        main.mnuMailSetup.PerformClick()
    End Sub

    ''' <summary>
    ''' Every field is read back as text, and Cancel then closes the form without saving; the values
    ''' array is filled inside the handler and returned after the click.
    ''' </summary>
    Private Shared Function Shown(ByVal u As Ui, ByVal main As FrmMain) As String()
        Dim values As String() = Nothing
        u.OnShown(Of FrmMailSetup)(Sub(f)
                                       values = {f.txtToAddress.Text, f.txtFrAddress.Text, f.txtSmtp.Text, f.txtPort.Text,
                                                 CStr(f.ckCredential.Checked), f.txtAccount.Text, f.mtxtPassword.Text, CStr(f.ckSavePassword.Checked)}
                                       f.btnCancel.PerformClick()
                                   End Sub)
        main.mnuMailSetup.PerformClick()
        Return values
    End Function

    <Fact>
    Public Sub MailSetupChecksInputAndSavesEncrypted()
        NewFolder()
        Dim enabled As New List(Of Boolean)
        Dim expected = {"to@example.com", "from@example.com", "localhost", CStr(Port), "True", "lotouser", "secret", "True"}
        Dim ui1 = Ui.Run(Sub(u)
                             Dim main = StartMain()
                             u.OnShown(Of FrmMailSetup)(Sub(f)
                                                            ' With every field empty, the first warning lists
                                                            ' the four required labels, one per line.
                                                            f.btnSave.PerformClick()
                                                            f.txtToAddress.Text = "to@example.com"
                                                            f.txtFrAddress.Text = "from@example.com"
                                                            f.txtSmtp.Text = "localhost"
                                                            f.txtPort.Text = "25a"
                                                            f.btnSave.PerformClick()
                                                            ' IsNumeric accepts 25.0, yet the port check still
                                                            ' rejects it, so a decimal port gets the same
                                                            ' warning as letters.
                                                            f.txtPort.Text = "25.0"
                                                            f.btnSave.PerformClick()
                                                            ' Ticking 認証 enables all three credential controls,
                                                            ' and saving with the account and password empty
                                                            ' brings the fourth warning.
                                                            f.ckCredential.Checked = True
                                                            enabled.AddRange({f.txtAccount.Enabled, f.mtxtPassword.Enabled, f.ckSavePassword.Enabled})
                                                            f.btnSave.PerformClick()
                                                            f.ckCredential.Checked = False
                                                            enabled.AddRange({f.txtAccount.Enabled, f.mtxtPassword.Enabled, f.ckSavePassword.Enabled})
                                                            ' Every attempt so far was rejected, so cancelling
                                                            ' leaves no settings file behind.
                                                            f.btnCancel.PerformClick()
                                                        End Sub)
                             main.mnuMailSetup.PerformClick()
                             Assert.False(File.Exists(GetterMiniLoto.My.Resources.MailSetupFileName))
                             SaveSettings(u, main, True)
                             ' Since the password was saved, reopening the form shows it filled in
                             ' along with every other field.
                             Assert.Equal(expected, Shown(u, main))
                         End Sub)
        Assert.Equal({"送信先メールアドレス" & vbNewLine & "送信元メールアドレス" & vbNewLine & "送信メール(SMTP)サーバー" & vbNewLine & "サーバーのポート番号" & vbNewLine & "を入力して下さい。",
                      "サーバーのポート番号は数値で入力して下さい。",
                      "サーバーのポート番号は数値で入力して下さい。",
                      "アカウント名" & vbNewLine & "パスワード" & vbNewLine & "を入力して下さい。"}, ui1.Messages)
        Assert.Equal({True, True, True, False, False, False}, enabled)
        Dim saved = File.ReadAllText(GetterMiniLoto.My.Resources.MailSetupFileName)
        ' The file holds neither the addresses nor the password as plain text.
        Assert.DoesNotContain("example.com", saved)
        Assert.DoesNotContain("secret", saved)

        Restart()
        ' Restart clears the settings in memory, so these values can only come from the file that
        ' StartMain loads.
        Ui.Run(Sub(u) Assert.Equal(expected, Shown(u, StartMain())))
    End Sub

    <Fact>
    Public Sub SendsThePredictionThroughTheStandIn()
        ' smtp_server.py appends each accepted mail to this outbox file.
        Dim outbox = Path.Combine(NewFolder(), "outbox.txt")
        ' Sixty draws put the prediction at stage 61, which becomes the mail subject.
        SaveHistory(60)
        Dim body As String = Nothing
        Using smtp As New StandIn("smtp_server.py", "--port " & Port & " --account lotouser --password secret --outbox """ & outbox & """", Port)
            Dim ui1 = Ui.Run(Sub(u)
                                 Dim main = StartMain()
                                 main.btnRunLoto6.PerformClick()
                                 ' No settings exist yet, so this send only gives the first
                                 ' message, which asks for the mail settings.
                                 main.mnuSendMail.PerformClick()
                                 SaveSettings(u, main, False)
                                 u.OnShown(Of FrmMailSend)(Sub(f)
                                                               Assert.Equal("to@example.com", f.txtToAddress.Text)
                                                               ' A blank 送信先 gives the second message and sends
                                                               ' nothing.
                                                               f.txtToAddress.Text = ""
                                                               f.btnSend.PerformClick()
                                                               f.txtToAddress.Text = "reader@example.com"
                                                               ' The three FrmPassword handlers below match these
                                                               ' three sends: cancel, a wrong password and then the
                                                               ' right one.
                                                               f.btnSend.PerformClick()
                                                               Assert.False(File.Exists(outbox))
                                                               f.btnSend.PerformClick()
                                                               Assert.False(File.Exists(outbox))
                                                               ' A failed login leaves nothing in the outbox and
                                                               ' keeps the send form open for another try.
                                                               Assert.True(f.Visible)
                                                               f.btnSend.PerformClick()
                                                           End Sub)
                                 u.OnShown(Of FrmPassword)(Sub(p) p.btnCancel.PerformClick())
                                 u.OnShown(Of FrmPassword)(Sub(p)
                                                               p.mtxtPassword.Text = "wrong"
                                                               p.btnOK.PerformClick()
                                                           End Sub)
                                 u.OnShown(Of FrmPassword)(Sub(p)
                                                               p.mtxtPassword.Text = "secret"
                                                               p.btnOK.PerformClick()
                                                           End Sub)
                                 main.mnuSendMail.PerformClick()
                                 ' The sets come out in FirstResults order, which is not the
                                 ' sorted order of the labels; each number is padded to two places
                                 ' after a space.
                                 Dim sets = main.getExpect.FirstResults.Cast(Of Object)().Select(Function(n) " " & CStr(n).PadLeft(2)).ToArray()
                                 ' Set k becomes " 1." through " 5." followed by its five numbers;
                                 ' for example, a set starting 3 and 17 begins " 1.  3 17".
                                 body = String.Join(vbLf, Enumerable.Range(0, 5).Select(Function(k) CStr(k + 1).PadLeft(2) & "." & String.Concat(sets.Skip(k * 5).Take(5))))
                             End Sub)
            ' The third message is the server's login refusal, which is checked only by its start
            ' and then dropped so the others can be compared exactly.
            Assert.StartsWith("535 5.7.8 Authentication credentials invalid", ui1.Messages(2))
            ui1.Messages.RemoveAt(2)
            Assert.Equal({"メール送信設定画面にて必要な情報を設定して下さい。", "送信先メールアドレスを入力して下さい。", "メールを送信しました。"}, ui1.Messages)
        End Using

        ' With 認証 off, no account or password is needed, and the mail goes to a server that asks for no login.
        Using smtp As New StandIn("smtp_server.py", "--port " & Port & " --outbox """ & outbox & """", Port)
            Dim ui2 = Ui.Run(Sub(u)
                                 Dim main = StartMain()
                                 main.btnRunLoto6.PerformClick()
                                 ' The saved settings have no password, so turning 認証 off is the
                                 ' only change needed to send without logging in.
                                 u.OnShown(Of FrmMailSetup)(Sub(f)
                                                                f.ckCredential.Checked = False
                                                                f.btnSave.PerformClick()
                                                            End Sub)
                                 main.mnuMailSetup.PerformClick()
                                 ' No password dialog is handled here, because a send without 認証
                                 ' must not ask for one.
                                 u.OnShown(Of FrmMailSend)(Sub(f) f.btnSend.PerformClick())
                                 main.mnuSendMail.PerformClick()
                             End Sub)
            Assert.Equal({"メールを送信しました。"}, ui2.Messages)
        End Using
        ' Both mails land in the outbox in send order, each ending with a line holding a single
        ' period. The second uses the saved 送信先 and not the address typed for the first, since
        ' that one was never saved.
        Assert.Equal("From: from@example.com" & vbLf & "To: reader@example.com" & vbLf & "Subject: 第61回予想" & vbLf & vbLf & body & vbLf & "." & vbLf &
                     "From: from@example.com" & vbLf & "To: to@example.com" & vbLf & "Subject: 第61回予想" & vbLf & vbLf & body & vbLf & "." & vbLf,
                     File.ReadAllText(outbox).Replace(vbCrLf, vbLf))
    End Sub
End Class
