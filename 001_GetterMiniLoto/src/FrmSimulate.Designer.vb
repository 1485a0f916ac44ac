<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSimulate
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPercent = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAdjust = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFromStage = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtToStage = New System.Windows.Forms.TextBox
        Me.btnRun = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "パーセント"
        '
        'txtPercent
        '
        Me.txtPercent.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPercent.Location = New System.Drawing.Point(100, 12)
        Me.txtPercent.Name = "txtPercent"
        Me.txtPercent.Size = New System.Drawing.Size(60, 19)
        Me.txtPercent.TabIndex = 0
        Me.txtPercent.Tag = "パーセント"
        Me.txtPercent.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "調整値"
        '
        'txtAdjust
        '
        Me.txtAdjust.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtAdjust.Location = New System.Drawing.Point(100, 37)
        Me.txtAdjust.Name = "txtAdjust"
        Me.txtAdjust.Size = New System.Drawing.Size(60, 19)
        Me.txtAdjust.TabIndex = 1
        Me.txtAdjust.Tag = "調整値"
        Me.txtAdjust.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "開始回"
        '
        'txtFromStage
        '
        Me.txtFromStage.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFromStage.Location = New System.Drawing.Point(100, 62)
        Me.txtFromStage.Name = "txtFromStage"
        Me.txtFromStage.Size = New System.Drawing.Size(60, 19)
        Me.txtFromStage.TabIndex = 2
        Me.txtFromStage.Tag = "開始回"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "終了回"
        '
        'txtToStage
        '
        Me.txtToStage.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtToStage.Location = New System.Drawing.Point(100, 87)
        Me.txtToStage.Name = "txtToStage"
        Me.txtToStage.Size = New System.Drawing.Size(60, 19)
        Me.txtToStage.TabIndex = 3
        Me.txtToStage.Tag = "終了回"
        '
        'btnRun
        '
        Me.btnRun.Location = New System.Drawing.Point(100, 118)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(75, 23)
        Me.btnRun.TabIndex = 4
        Me.btnRun.Text = "実行"
        Me.btnRun.UseVisualStyleBackColor = True
        '
        'FrmSimulate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(190, 153)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.txtToStage)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtFromStage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAdjust)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPercent)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSimulate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "シミュレート"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPercent As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAdjust As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFromStage As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtToStage As System.Windows.Forms.TextBox
    Friend WithEvents btnRun As System.Windows.Forms.Button
End Class
