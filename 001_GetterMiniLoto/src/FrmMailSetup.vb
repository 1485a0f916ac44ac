' Lets the user view and edit the mail-sending settings. On load, the stored values are read,
' decrypted and shown, with a port of -1 shown as blank. On save, the form checks the inputs,
' encrypts the text fields, writes them back through XmlUtils and then calls SerializeClass2. The
' password is kept only when the save-password box is checked.
Imports GetterMiniLoto.GL.DataUtils
Imports GetterMiniLoto.GL.MsgUtils

Public Class FrmMailSetup

    Private Sub FrmMailSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim mailSetup = XmlUtils.GetMailSetupInfo()
            txtToAddress.Text = CGLSecurityUtil.Decrypt(mailSetup.ToAddress)
            txtFrAddress.Text = CGLSecurityUtil.Decrypt(mailSetup.FromAddress)
            txtSmtp.Text = CGLSecurityUtil.Decrypt(mailSetup.Smtp)
            ' A port of -1 means no port is set, so the box is left empty.
            If mailSetup.Port <> -1 Then
                txtPort.Text = mailSetup.Port.ToString
            Else
                txtPort.Text = ""
            End If

            ckCredential.Checked = mailSetup.Credential
            ckSavePassword.Checked = mailSetup.SavePassword
            txtAccount.Text = CGLSecurityUtil.Decrypt(mailSetup.Account)
            ' If the password was not saved, it is stored as an empty string, so the box is
            ' cleared rather than decrypting that value.
            If ckSavePassword.Checked Then
                mtxtPassword.Text = CGLSecurityUtil.Decrypt(mailSetup.Password)
            Else
                mtxtPassword.Text = ""
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ckCredential_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCredential.CheckedChanged
        ' Each control's Enabled flag is flipped rather than set from Checked, so the controls
        ' follow the box only while every change raises this event once.
        lblAccount.Enabled = Not lblAccount.Enabled
        txtAccount.Enabled = Not txtAccount.Enabled
        lblPassword.Enabled = Not lblPassword.Enabled
        mtxtPassword.Enabled = Not mtxtPassword.Enabled
        ckSavePassword.Enabled = Not ckSavePassword.Enabled
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim mess As String = ""
        ' Each empty field adds its Tag text and a newline. For example, empty To and Port fields
        ' give two lines that are shown in one warning.
        If "".Equals(txtToAddress.Text) Then
            mess &= txtToAddress.Tag & vbNewLine
        End If

        If "".Equals(txtFrAddress.Text) Then
            mess &= txtFrAddress.Tag & vbNewLine
        End If

        If "".Equals(txtSmtp.Text) Then
            mess &= txtSmtp.Tag & vbNewLine
        End If

        If "".Equals(txtPort.Text) Then
            mess &= txtPort.Tag & vbNewLine
        End If

        If ckCredential.Checked Then
            If "".Equals(txtAccount.Text) Then
                mess &= txtAccount.Tag & vbNewLine
            End If
            If "".Equals(mtxtPassword.Text) Then
                mess &= mtxtPassword.Tag & vbNewLine
            End If
        End If

        If Not "".Equals(mess) Then
            MsgBoxUtils.ShowWarning(mess & "を入力して下さい。")
            Exit Sub
        End If

        ' Runs only once all fields are filled, so an empty port never reaches this check. This
        ' check is what lets the Integer.Parse below succeed.
        If Not Integer.TryParse(txtPort.Text, Nothing) Then
            MsgBoxUtils.ShowWarning(txtPort.Tag & "は数値で入力して下さい。")
            Exit Sub
        End If


        Dim mailSetup = XmlUtils.GetMailSetupInfo()

        mailSetup.ToAddress = CGLSecurityUtil.Encrypt(txtToAddress.Text)
        mailSetup.FromAddress = CGLSecurityUtil.Encrypt(txtFrAddress.Text)
        mailSetup.Smtp = CGLSecurityUtil.Encrypt(txtSmtp.Text)
        mailSetup.Port = Integer.Parse(txtPort.Text)
        mailSetup.Credential = ckCredential.Checked
        mailSetup.SavePassword = ckSavePassword.Checked
        ' The account is stored even when credentials are off.
        mailSetup.Account = CGLSecurityUtil.Encrypt(txtAccount.Text)
        If ckSavePassword.Checked Then
            mailSetup.Password = CGLSecurityUtil.Encrypt(mtxtPassword.Text)
        Else
            mailSetup.Password = ""
        End If
        ' A timeout of -1 means none is set, so it becomes 10000 before saving.
        If mailSetup.Timeout = -1 Then
            mailSetup.Timeout = 10000
        End If
        XmlUtils.SetMailSetupInfo(mailSetup)
        Dim xUtils = XmlUtils.GetInstance()
        xUtils.SerializeClass2()
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
