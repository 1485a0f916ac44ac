<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FrmMain
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents btnAnalyze As System.Windows.Forms.Button
	Public WithEvents _lblResult_0 As System.Windows.Forms.Label
	Public WithEvents _lblResult_2 As System.Windows.Forms.Label
	Public WithEvents _lblResult_3 As System.Windows.Forms.Label
	Public WithEvents _lblResult_4 As System.Windows.Forms.Label
	Public WithEvents _lblResult_5 As System.Windows.Forms.Label
	Public WithEvents _lblResult_6 As System.Windows.Forms.Label
	Public WithEvents _lblResult_7 As System.Windows.Forms.Label
	Public WithEvents _lblResult_8 As System.Windows.Forms.Label
	Public WithEvents _lblResult_9 As System.Windows.Forms.Label
	Public WithEvents _lblResult_11 As System.Windows.Forms.Label
	Public WithEvents _lblResult_12 As System.Windows.Forms.Label
	Public WithEvents _lblResult_13 As System.Windows.Forms.Label
	Public WithEvents _lblResult_14 As System.Windows.Forms.Label
	Public WithEvents _lblResult_15 As System.Windows.Forms.Label
	Public WithEvents _lblResult_17 As System.Windows.Forms.Label
	Public WithEvents _lblResult_18 As System.Windows.Forms.Label
	Public WithEvents _lblResult_19 As System.Windows.Forms.Label
	Public WithEvents _lblResult_20 As System.Windows.Forms.Label
	Public WithEvents _lblResult_21 As System.Windows.Forms.Label
	Public WithEvents _lblResult_23 As System.Windows.Forms.Label
	Public WithEvents _lblResult_24 As System.Windows.Forms.Label
	Public WithEvents _lblResult_1 As System.Windows.Forms.Label
	Public WithEvents _lblResult_10 As System.Windows.Forms.Label
	Public WithEvents _lblResult_16 As System.Windows.Forms.Label
	Public WithEvents _lblResult_22 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents picHistory As System.Windows.Forms.PictureBox
    Public WithEvents btnClear As System.Windows.Forms.Button
    Public WithEvents sbMain As System.Windows.Forms.StatusStrip
    Public WithEvents txtTarget As System.Windows.Forms.TextBox
    Public WithEvents btnRunLoto6 As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblResult As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents mnuEnd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picHistory = New System.Windows.Forms.PictureBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnRunLoto6 = New System.Windows.Forms.Button
        Me.btnAnalyze = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._lblResult_0 = New System.Windows.Forms.Label
        Me._lblResult_2 = New System.Windows.Forms.Label
        Me._lblResult_3 = New System.Windows.Forms.Label
        Me._lblResult_4 = New System.Windows.Forms.Label
        Me._lblResult_5 = New System.Windows.Forms.Label
        Me._lblResult_6 = New System.Windows.Forms.Label
        Me._lblResult_7 = New System.Windows.Forms.Label
        Me._lblResult_8 = New System.Windows.Forms.Label
        Me._lblResult_9 = New System.Windows.Forms.Label
        Me._lblResult_11 = New System.Windows.Forms.Label
        Me._lblResult_12 = New System.Windows.Forms.Label
        Me._lblResult_13 = New System.Windows.Forms.Label
        Me._lblResult_14 = New System.Windows.Forms.Label
        Me._lblResult_15 = New System.Windows.Forms.Label
        Me._lblResult_17 = New System.Windows.Forms.Label
        Me._lblResult_18 = New System.Windows.Forms.Label
        Me._lblResult_19 = New System.Windows.Forms.Label
        Me._lblResult_20 = New System.Windows.Forms.Label
        Me._lblResult_21 = New System.Windows.Forms.Label
        Me._lblResult_23 = New System.Windows.Forms.Label
        Me._lblResult_24 = New System.Windows.Forms.Label
        Me._lblResult_1 = New System.Windows.Forms.Label
        Me._lblResult_10 = New System.Windows.Forms.Label
        Me._lblResult_16 = New System.Windows.Forms.Label
        Me._lblResult_22 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.sbMain = New System.Windows.Forms.StatusStrip
        Me.txtTarget = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblResult = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGetHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCsvOutput = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExpectOutput = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSendMail = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSimulate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOldLogic = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMailSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAboutBox = New System.Windows.Forms.ToolStripMenuItem
        Me.lstSort = New System.Windows.Forms.ListBox
        Me.txtOffset = New System.Windows.Forms.TextBox
        Me.txtTerm = New System.Windows.Forms.TextBox
        CType(Me.picHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.lblResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picHistory
        '
        Me.picHistory.BackColor = System.Drawing.SystemColors.Window
        Me.picHistory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picHistory.Cursor = System.Windows.Forms.Cursors.Default
        Me.picHistory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picHistory.Location = New System.Drawing.Point(447, 36)
        Me.picHistory.Name = "picHistory"
        Me.picHistory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picHistory.Size = New System.Drawing.Size(48, 52)
        Me.picHistory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHistory.TabIndex = 6
        Me.picHistory.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picHistory, "当選番号の履歴を照会できます。")
        Me.picHistory.Visible = False
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.SystemColors.Control
        Me.btnClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClear.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(240, 35)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClear.Size = New System.Drawing.Size(101, 56)
        Me.btnClear.TabIndex = 5
        Me.btnClear.Text = "クリア"
        Me.ToolTip1.SetToolTip(Me.btnClear, "ミニロトの予想を開始します。")
        Me.btnClear.UseVisualStyleBackColor = False
        Me.btnClear.Visible = False
        '
        'btnRunLoto6
        '
        Me.btnRunLoto6.BackColor = System.Drawing.SystemColors.Control
        Me.btnRunLoto6.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRunLoto6.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRunLoto6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRunLoto6.Location = New System.Drawing.Point(240, 35)
        Me.btnRunLoto6.Name = "btnRunLoto6"
        Me.btnRunLoto6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRunLoto6.Size = New System.Drawing.Size(139, 56)
        Me.btnRunLoto6.TabIndex = 0
        Me.btnRunLoto6.Text = "予想実行"
        Me.ToolTip1.SetToolTip(Me.btnRunLoto6, "ロト6の予想を開始します。")
        Me.btnRunLoto6.UseVisualStyleBackColor = False
        '
        'btnAnalyze
        '
        Me.btnAnalyze.BackColor = System.Drawing.SystemColors.Control
        Me.btnAnalyze.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAnalyze.Font = New System.Drawing.Font("HGｺﾞｼｯｸE", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAnalyze.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAnalyze.Location = New System.Drawing.Point(448, 97)
        Me.btnAnalyze.Name = "btnAnalyze"
        Me.btnAnalyze.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAnalyze.Size = New System.Drawing.Size(48, 42)
        Me.btnAnalyze.TabIndex = 43
        Me.btnAnalyze.Text = "分析"
        Me.btnAnalyze.UseVisualStyleBackColor = False
        Me.btnAnalyze.Visible = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._lblResult_0)
        Me.Frame1.Controls.Add(Me._lblResult_2)
        Me.Frame1.Controls.Add(Me._lblResult_3)
        Me.Frame1.Controls.Add(Me._lblResult_4)
        Me.Frame1.Controls.Add(Me._lblResult_5)
        Me.Frame1.Controls.Add(Me._lblResult_6)
        Me.Frame1.Controls.Add(Me._lblResult_7)
        Me.Frame1.Controls.Add(Me._lblResult_8)
        Me.Frame1.Controls.Add(Me._lblResult_9)
        Me.Frame1.Controls.Add(Me._lblResult_11)
        Me.Frame1.Controls.Add(Me._lblResult_12)
        Me.Frame1.Controls.Add(Me._lblResult_13)
        Me.Frame1.Controls.Add(Me._lblResult_14)
        Me.Frame1.Controls.Add(Me._lblResult_15)
        Me.Frame1.Controls.Add(Me._lblResult_17)
        Me.Frame1.Controls.Add(Me._lblResult_18)
        Me.Frame1.Controls.Add(Me._lblResult_19)
        Me.Frame1.Controls.Add(Me._lblResult_20)
        Me.Frame1.Controls.Add(Me._lblResult_21)
        Me.Frame1.Controls.Add(Me._lblResult_23)
        Me.Frame1.Controls.Add(Me._lblResult_24)
        Me.Frame1.Controls.Add(Me._lblResult_1)
        Me.Frame1.Controls.Add(Me._lblResult_10)
        Me.Frame1.Controls.Add(Me._lblResult_16)
        Me.Frame1.Controls.Add(Me._lblResult_22)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(5, 95)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(387, 268)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "予想数字"
        '
        '_lblResult_0
        '
        Me._lblResult_0.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_0.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_0, CType(0, Short))
        Me._lblResult_0.Location = New System.Drawing.Point(61, 21)
        Me._lblResult_0.Name = "_lblResult_0"
        Me._lblResult_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_0.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_0.TabIndex = 42
        Me._lblResult_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_2
        '
        Me._lblResult_2.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_2.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_2, CType(2, Short))
        Me._lblResult_2.Location = New System.Drawing.Point(177, 21)
        Me._lblResult_2.Name = "_lblResult_2"
        Me._lblResult_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_2.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_2.TabIndex = 41
        Me._lblResult_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_3
        '
        Me._lblResult_3.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_3.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_3, CType(3, Short))
        Me._lblResult_3.Location = New System.Drawing.Point(235, 21)
        Me._lblResult_3.Name = "_lblResult_3"
        Me._lblResult_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_3.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_3.TabIndex = 40
        Me._lblResult_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_4
        '
        Me._lblResult_4.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_4.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_4, CType(4, Short))
        Me._lblResult_4.Location = New System.Drawing.Point(293, 21)
        Me._lblResult_4.Name = "_lblResult_4"
        Me._lblResult_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_4.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_4.TabIndex = 39
        Me._lblResult_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_5
        '
        Me._lblResult_5.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_5.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_5, CType(5, Short))
        Me._lblResult_5.Location = New System.Drawing.Point(61, 69)
        Me._lblResult_5.Name = "_lblResult_5"
        Me._lblResult_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_5.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_5.TabIndex = 38
        Me._lblResult_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_6
        '
        Me._lblResult_6.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_6.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_6, CType(6, Short))
        Me._lblResult_6.Location = New System.Drawing.Point(119, 69)
        Me._lblResult_6.Name = "_lblResult_6"
        Me._lblResult_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_6.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_6.TabIndex = 37
        Me._lblResult_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_7
        '
        Me._lblResult_7.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_7.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_7, CType(7, Short))
        Me._lblResult_7.Location = New System.Drawing.Point(177, 69)
        Me._lblResult_7.Name = "_lblResult_7"
        Me._lblResult_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_7.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_7.TabIndex = 36
        Me._lblResult_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_8
        '
        Me._lblResult_8.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_8.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_8, CType(8, Short))
        Me._lblResult_8.Location = New System.Drawing.Point(235, 69)
        Me._lblResult_8.Name = "_lblResult_8"
        Me._lblResult_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_8.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_8.TabIndex = 35
        Me._lblResult_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_9
        '
        Me._lblResult_9.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_9.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_9, CType(9, Short))
        Me._lblResult_9.Location = New System.Drawing.Point(293, 69)
        Me._lblResult_9.Name = "_lblResult_9"
        Me._lblResult_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_9.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_9.TabIndex = 34
        Me._lblResult_9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_11
        '
        Me._lblResult_11.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_11.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_11, CType(11, Short))
        Me._lblResult_11.Location = New System.Drawing.Point(119, 117)
        Me._lblResult_11.Name = "_lblResult_11"
        Me._lblResult_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_11.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_11.TabIndex = 33
        Me._lblResult_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_12
        '
        Me._lblResult_12.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_12.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_12, CType(12, Short))
        Me._lblResult_12.Location = New System.Drawing.Point(177, 117)
        Me._lblResult_12.Name = "_lblResult_12"
        Me._lblResult_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_12.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_12.TabIndex = 32
        Me._lblResult_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_13
        '
        Me._lblResult_13.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_13.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_13, CType(13, Short))
        Me._lblResult_13.Location = New System.Drawing.Point(235, 117)
        Me._lblResult_13.Name = "_lblResult_13"
        Me._lblResult_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_13.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_13.TabIndex = 31
        Me._lblResult_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_14
        '
        Me._lblResult_14.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_14.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_14, CType(14, Short))
        Me._lblResult_14.Location = New System.Drawing.Point(293, 117)
        Me._lblResult_14.Name = "_lblResult_14"
        Me._lblResult_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_14.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_14.TabIndex = 30
        Me._lblResult_14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_15
        '
        Me._lblResult_15.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_15.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_15, CType(15, Short))
        Me._lblResult_15.Location = New System.Drawing.Point(61, 166)
        Me._lblResult_15.Name = "_lblResult_15"
        Me._lblResult_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_15.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_15.TabIndex = 29
        Me._lblResult_15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_17
        '
        Me._lblResult_17.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_17.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_17, CType(17, Short))
        Me._lblResult_17.Location = New System.Drawing.Point(177, 166)
        Me._lblResult_17.Name = "_lblResult_17"
        Me._lblResult_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_17.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_17.TabIndex = 28
        Me._lblResult_17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_18
        '
        Me._lblResult_18.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_18.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_18, CType(18, Short))
        Me._lblResult_18.Location = New System.Drawing.Point(235, 166)
        Me._lblResult_18.Name = "_lblResult_18"
        Me._lblResult_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_18.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_18.TabIndex = 27
        Me._lblResult_18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_19
        '
        Me._lblResult_19.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_19.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_19, CType(19, Short))
        Me._lblResult_19.Location = New System.Drawing.Point(293, 166)
        Me._lblResult_19.Name = "_lblResult_19"
        Me._lblResult_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_19.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_19.TabIndex = 26
        Me._lblResult_19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_20
        '
        Me._lblResult_20.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_20.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_20, CType(20, Short))
        Me._lblResult_20.Location = New System.Drawing.Point(61, 213)
        Me._lblResult_20.Name = "_lblResult_20"
        Me._lblResult_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_20.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_20.TabIndex = 25
        Me._lblResult_20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_21
        '
        Me._lblResult_21.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_21.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_21, CType(21, Short))
        Me._lblResult_21.Location = New System.Drawing.Point(119, 213)
        Me._lblResult_21.Name = "_lblResult_21"
        Me._lblResult_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_21.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_21.TabIndex = 24
        Me._lblResult_21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_23
        '
        Me._lblResult_23.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_23.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_23, CType(23, Short))
        Me._lblResult_23.Location = New System.Drawing.Point(235, 213)
        Me._lblResult_23.Name = "_lblResult_23"
        Me._lblResult_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_23.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_23.TabIndex = 23
        Me._lblResult_23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_24
        '
        Me._lblResult_24.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_24.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_24, CType(24, Short))
        Me._lblResult_24.Location = New System.Drawing.Point(293, 213)
        Me._lblResult_24.Name = "_lblResult_24"
        Me._lblResult_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_24.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_24.TabIndex = 22
        Me._lblResult_24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_1
        '
        Me._lblResult_1.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_1.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_1, CType(1, Short))
        Me._lblResult_1.Location = New System.Drawing.Point(119, 21)
        Me._lblResult_1.Name = "_lblResult_1"
        Me._lblResult_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_1.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_1.TabIndex = 17
        Me._lblResult_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_10
        '
        Me._lblResult_10.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_10.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_10, CType(10, Short))
        Me._lblResult_10.Location = New System.Drawing.Point(61, 117)
        Me._lblResult_10.Name = "_lblResult_10"
        Me._lblResult_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_10.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_10.TabIndex = 16
        Me._lblResult_10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_16
        '
        Me._lblResult_16.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_16.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_16, CType(16, Short))
        Me._lblResult_16.Location = New System.Drawing.Point(119, 166)
        Me._lblResult_16.Name = "_lblResult_16"
        Me._lblResult_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_16.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_16.TabIndex = 15
        Me._lblResult_16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblResult_22
        '
        Me._lblResult_22.BackColor = System.Drawing.SystemColors.Info
        Me._lblResult_22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblResult_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResult_22.Font = New System.Drawing.Font("HGSｺﾞｼｯｸE", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblResult_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResult.SetIndex(Me._lblResult_22, CType(22, Short))
        Me._lblResult_22.Location = New System.Drawing.Point(177, 213)
        Me._lblResult_22.Name = "_lblResult_22"
        Me._lblResult_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResult_22.Size = New System.Drawing.Size(57, 41)
        Me._lblResult_22.TabIndex = 14
        Me._lblResult_22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(25, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(32, 33)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "①"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(25, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(32, 33)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "②"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(25, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(32, 33)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "③"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(25, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(32, 33)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "④"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(25, 221)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(32, 33)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "⑤"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'sbMain
        '
        Me.sbMain.Location = New System.Drawing.Point(0, 380)
        Me.sbMain.Name = "sbMain"
        Me.sbMain.Size = New System.Drawing.Size(400, 22)
        Me.sbMain.TabIndex = 4
        '
        'txtTarget
        '
        Me.txtTarget.AcceptsReturn = True
        Me.txtTarget.BackColor = System.Drawing.SystemColors.Window
        Me.txtTarget.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTarget.Enabled = False
        Me.txtTarget.Font = New System.Drawing.Font("HG明朝E", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTarget.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTarget.Location = New System.Drawing.Point(51, 33)
        Me.txtTarget.MaxLength = 0
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTarget.Size = New System.Drawing.Size(49, 31)
        Me.txtTarget.TabIndex = 1
        Me.txtTarget.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(104, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(105, 33)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "回予想"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(33, 33)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "第"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuData, Me.mnuTool, Me.mnuSettings, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(400, 24)
        Me.MainMenu1.TabIndex = 44
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGetHistory, Me.ToolStripSeparator1, Me.mnuCsvOutput, Me.mnuExpectOutput, Me.ToolStripSeparator2, Me.mnuSendMail, Me.ToolStripSeparator4, Me.mnuEnd})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(66, 20)
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuGetHistory
        '
        Me.mnuGetHistory.Name = "mnuGetHistory"
        Me.mnuGetHistory.Size = New System.Drawing.Size(215, 22)
        Me.mnuGetHistory.Text = "当選番号データ取得(&G)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(212, 6)
        '
        'mnuCsvOutput
        '
        Me.mnuCsvOutput.Name = "mnuCsvOutput"
        Me.mnuCsvOutput.Size = New System.Drawing.Size(215, 22)
        Me.mnuCsvOutput.Text = "当選履歴CSVファイル出力(&C)"
        '
        'mnuExpectOutput
        '
        Me.mnuExpectOutput.Enabled = False
        Me.mnuExpectOutput.Name = "mnuExpectOutput"
        Me.mnuExpectOutput.Size = New System.Drawing.Size(215, 22)
        Me.mnuExpectOutput.Text = "予想結果ファイル出力(&E)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(212, 6)
        '
        'mnuSendMail
        '
        Me.mnuSendMail.Enabled = False
        Me.mnuSendMail.Name = "mnuSendMail"
        Me.mnuSendMail.Size = New System.Drawing.Size(215, 22)
        Me.mnuSendMail.Text = "予想結果をメール送信(&M)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(212, 6)
        '
        'mnuEnd
        '
        Me.mnuEnd.Name = "mnuEnd"
        Me.mnuEnd.Size = New System.Drawing.Size(215, 22)
        Me.mnuEnd.Text = "終了(&X)"
        '
        'mnuData
        '
        Me.mnuData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHistory})
        Me.mnuData.Name = "mnuData"
        Me.mnuData.Size = New System.Drawing.Size(57, 20)
        Me.mnuData.Text = "表示(&D)"
        '
        'mnuHistory
        '
        Me.mnuHistory.Name = "mnuHistory"
        Me.mnuHistory.Size = New System.Drawing.Size(158, 22)
        Me.mnuHistory.Text = "当選番号履歴(&R)"
        '
        'mnuTool
        '
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSimulate})
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Size = New System.Drawing.Size(61, 20)
        Me.mnuTool.Text = "ツール(&T)"
        Me.mnuTool.Visible = False
        '
        'mnuSimulate
        '
        Me.mnuSimulate.Name = "mnuSimulate"
        Me.mnuSimulate.Size = New System.Drawing.Size(188, 22)
        Me.mnuSimulate.Text = "シミュレート(新ロジック用)"
        '
        'mnuSettings
        '
        Me.mnuSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOldLogic, Me.ToolStripSeparator3, Me.mnuMailSetup})
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(57, 20)
        Me.mnuSettings.Text = "設定(&C)"
        '
        'mnuOldLogic
        '
        Me.mnuOldLogic.CheckOnClick = True
        Me.mnuOldLogic.Name = "mnuOldLogic"
        Me.mnuOldLogic.Size = New System.Drawing.Size(161, 22)
        Me.mnuOldLogic.Text = "旧ロジックを使用"
        Me.mnuOldLogic.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(158, 6)
        Me.ToolStripSeparator3.Visible = False
        '
        'mnuMailSetup
        '
        Me.mnuMailSetup.Name = "mnuMailSetup"
        Me.mnuMailSetup.Size = New System.Drawing.Size(161, 22)
        Me.mnuMailSetup.Text = "メール送信設定(&S)"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAboutBox})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(62, 20)
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mnuAboutBox
        '
        Me.mnuAboutBox.Name = "mnuAboutBox"
        Me.mnuAboutBox.Size = New System.Drawing.Size(155, 22)
        Me.mnuAboutBox.Text = "バージョン情報(&A)"
        '
        'lstSort
        '
        Me.lstSort.FormattingEnabled = True
        Me.lstSort.ItemHeight = 12
        Me.lstSort.Location = New System.Drawing.Point(448, 145)
        Me.lstSort.Name = "lstSort"
        Me.lstSort.Size = New System.Drawing.Size(48, 40)
        Me.lstSort.Sorted = False
        Me.lstSort.TabIndex = 45
        '
        'txtOffset
        '
        Me.txtOffset.Location = New System.Drawing.Point(171, 50)
        Me.txtOffset.Name = "txtOffset"
        Me.txtOffset.Size = New System.Drawing.Size(40, 19)
        Me.txtOffset.TabIndex = 46
        Me.txtOffset.Text = "250"
        Me.txtOffset.Visible = False
        '
        'txtTerm
        '
        Me.txtTerm.Location = New System.Drawing.Point(173, 76)
        Me.txtTerm.Name = "txtTerm"
        Me.txtTerm.Size = New System.Drawing.Size(38, 19)
        Me.txtTerm.TabIndex = 47
        Me.txtTerm.Text = "43"
        Me.txtTerm.Visible = False
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(400, 402)
        Me.Controls.Add(Me.txtTerm)
        Me.Controls.Add(Me.txtOffset)
        Me.Controls.Add(Me.btnRunLoto6)
        Me.Controls.Add(Me.lstSort)
        Me.Controls.Add(Me.btnAnalyze)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.picHistory)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.sbMain)
        Me.Controls.Add(Me.txtTarget)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 49)
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Getter Mini LOTO - MINI LOTOズバリ5点予想"
        CType(Me.picHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.lblResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstSort As System.Windows.Forms.ListBox
    Friend WithEvents mnuHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGetHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAboutBox As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCsvOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExpectOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtOffset As System.Windows.Forms.TextBox
    Friend WithEvents txtTerm As System.Windows.Forms.TextBox
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSimulate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOldLogic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMailSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendMail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
#End Region
End Class
