<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMailSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMailSetup))
        Me.txtToAddress = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFrAddress = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.mtxtPassword = New System.Windows.Forms.MaskedTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ckSavePassword = New System.Windows.Forms.CheckBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblAccount = New System.Windows.Forms.Label
        Me.txtAccount = New System.Windows.Forms.TextBox
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.txtSmtp = New System.Windows.Forms.TextBox
        Me.ckCredential = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtToAddress
        '
        Me.txtToAddress.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtToAddress.Location = New System.Drawing.Point(161, 16)
        Me.txtToAddress.MaxLength = 50
        Me.txtToAddress.Name = "txtToAddress"
        Me.txtToAddress.Size = New System.Drawing.Size(313, 19)
        Me.txtToAddress.TabIndex = 1
        Me.txtToAddress.Tag = "送信先メールアドレス"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Tag = ""
        Me.Label1.Text = "送信先メールアドレス(&S)"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(341, 274)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(424, 274)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "送信元メールアドレス(&F)"
        '
        'txtFrAddress
        '
        Me.txtFrAddress.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFrAddress.Location = New System.Drawing.Point(161, 41)
        Me.txtFrAddress.MaxLength = 50
        Me.txtFrAddress.Name = "txtFrAddress"
        Me.txtFrAddress.Size = New System.Drawing.Size(313, 19)
        Me.txtFrAddress.TabIndex = 2
        Me.txtFrAddress.Tag = "送信元メールアドレス"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 12)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "送信メール(SMTP)サーバー(&O)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.mtxtPassword)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ckSavePassword)
        Me.GroupBox1.Controls.Add(Me.lblPassword)
        Me.GroupBox1.Controls.Add(Me.lblAccount)
        Me.GroupBox1.Controls.Add(Me.txtAccount)
        Me.GroupBox1.Controls.Add(Me.txtPort)
        Me.GroupBox1.Controls.Add(Me.txtSmtp)
        Me.GroupBox1.Controls.Add(Me.ckCredential)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 83)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(485, 185)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "サーバー情報"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(203, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 12)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "(標準：25)"
        '
        'mtxtPassword
        '
        Me.mtxtPassword.Enabled = False
        Me.mtxtPassword.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.mtxtPassword.Location = New System.Drawing.Point(183, 131)
        Me.mtxtPassword.Name = "mtxtPassword"
        Me.mtxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.mtxtPassword.Size = New System.Drawing.Size(219, 19)
        Me.mtxtPassword.TabIndex = 8
        Me.mtxtPassword.Tag = "パスワード"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 12)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "サーバーのポート番号(&N)"
        '
        'ckSavePassword
        '
        Me.ckSavePassword.AutoSize = True
        Me.ckSavePassword.Enabled = False
        Me.ckSavePassword.Location = New System.Drawing.Point(183, 156)
        Me.ckSavePassword.Name = "ckSavePassword"
        Me.ckSavePassword.Size = New System.Drawing.Size(139, 16)
        Me.ckSavePassword.TabIndex = 9
        Me.ckSavePassword.Text = "パスワードを保存する(&R)"
        Me.ckSavePassword.UseVisualStyleBackColor = True
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Enabled = False
        Me.lblPassword.Location = New System.Drawing.Point(26, 134)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(67, 12)
        Me.lblPassword.TabIndex = 18
        Me.lblPassword.Text = "パスワード(&P)"
        '
        'lblAccount
        '
        Me.lblAccount.AutoSize = True
        Me.lblAccount.Enabled = False
        Me.lblAccount.Location = New System.Drawing.Point(26, 109)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(77, 12)
        Me.lblAccount.TabIndex = 17
        Me.lblAccount.Text = "アカウント名(&U)"
        '
        'txtAccount
        '
        Me.txtAccount.Enabled = False
        Me.txtAccount.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtAccount.Location = New System.Drawing.Point(183, 106)
        Me.txtAccount.MaxLength = 30
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(219, 19)
        Me.txtAccount.TabIndex = 7
        Me.txtAccount.Tag = "アカウント名"
        '
        'txtPort
        '
        Me.txtPort.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPort.Location = New System.Drawing.Point(163, 50)
        Me.txtPort.MaxLength = 4
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(36, 19)
        Me.txtPort.TabIndex = 5
        Me.txtPort.Tag = "サーバーのポート番号"
        '
        'txtSmtp
        '
        Me.txtSmtp.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSmtp.Location = New System.Drawing.Point(163, 25)
        Me.txtSmtp.MaxLength = 50
        Me.txtSmtp.Name = "txtSmtp"
        Me.txtSmtp.Size = New System.Drawing.Size(313, 19)
        Me.txtSmtp.TabIndex = 4
        Me.txtSmtp.Tag = "送信メール(SMTP)サーバー"
        '
        'ckCredential
        '
        Me.ckCredential.AutoSize = True
        Me.ckCredential.Location = New System.Drawing.Point(8, 84)
        Me.ckCredential.Name = "ckCredential"
        Me.ckCredential.Size = New System.Drawing.Size(166, 16)
        Me.ckCredential.TabIndex = 6
        Me.ckCredential.Text = "このサーバーは認証が必要(C)"
        Me.ckCredential.UseVisualStyleBackColor = True
        '
        'FrmMailSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 305)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtFrAddress)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtToAddress)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMailSetup"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "メール送信設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtToAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFrAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ckCredential As System.Windows.Forms.CheckBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents txtSmtp As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents ckSavePassword As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mtxtPassword As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
