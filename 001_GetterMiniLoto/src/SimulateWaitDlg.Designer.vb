Partial Class SimulateWaitDlg
    Inherits GetterMiniLoto.WaitDialogBase

    'Windows フォーム デザイナーのために必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lbResult As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPastTime As System.Windows.Forms.Label
    Friend WithEvents tmSimulate As System.Windows.Forms.Timer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblInfo = New System.Windows.Forms.Label
        Me.lbResult = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPastTime = New System.Windows.Forms.Label
        Me.tmSimulate = New System.Windows.Forms.Timer(Me.components)
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(12, 50)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(0, 12)
        Me.lblInfo.TabIndex = 2
        '
        'lbResult
        '
        Me.lbResult.FormattingEnabled = True
        Me.lbResult.ItemHeight = 12
        Me.lbResult.Location = New System.Drawing.Point(14, 71)
        Me.lbResult.Name = "lbResult"
        Me.lbResult.Size = New System.Drawing.Size(409, 244)
        Me.lbResult.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 331)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "経過時間"
        '
        'lblPastTime
        '
        Me.lblPastTime.Location = New System.Drawing.Point(104, 331)
        Me.lblPastTime.Name = "lblPastTime"
        Me.lblPastTime.Size = New System.Drawing.Size(165, 12)
        Me.lblPastTime.TabIndex = 6
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(171, 42)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(98, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.Visible = False
        '
        'SimulateWaitDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(435, 358)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblPastTime)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbResult)
        Me.Controls.Add(Me.lblInfo)
        Me.Name = "SimulateWaitDlg"
        Me.ShowInTaskbar = True
        Me.Controls.SetChildIndex(Me.lblInfo, 0)
        Me.Controls.SetChildIndex(Me.lbResult, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.lblPastTime, 0)
        Me.Controls.SetChildIndex(Me.btnClose, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
