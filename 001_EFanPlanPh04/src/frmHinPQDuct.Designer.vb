<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHinPQDuct
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdSA As System.Windows.Forms.Button
    Public WithEvents cmdRA As System.Windows.Forms.Button
    Public WithEvents cmdCalc_2 As System.Windows.Forms.Button
    Public WithEvents cmdCalc_1 As System.Windows.Forms.Button
    Public WithEvents txtInput_4 As System.Windows.Forms.TextBox
    Public WithEvents txtCalQ As System.Windows.Forms.TextBox
    Public WithEvents cmdCalc_0 As System.Windows.Forms.Button
    Public WithEvents txtInput_3 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_2 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_1 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_0 As System.Windows.Forms.TextBox
    Public WithEvents cboSyu As System.Windows.Forms.ComboBox
    Public WithEvents picPQ As System.Windows.Forms.PictureBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdApply As System.Windows.Forms.Button
    Public WithEvents lblStatic_10 As System.Windows.Forms.Label
    Public WithEvents lblStatic_15 As System.Windows.Forms.Label
    Public WithEvents lblStatic_14 As System.Windows.Forms.Label
    Public WithEvents lblP1 As System.Windows.Forms.Label
    Public WithEvents lblQ1 As System.Windows.Forms.Label
    Public WithEvents lblFDHinban As System.Windows.Forms.Label
    Public WithEvents lblHinban As System.Windows.Forms.Label
    Public WithEvents lblKiki As System.Windows.Forms.Label
    Public WithEvents lblStatic_12 As System.Windows.Forms.Label
    Public WithEvents lblStatic_11 As System.Windows.Forms.Label
    Public WithEvents lblStatic_9 As System.Windows.Forms.Label
    Public WithEvents lblStatic_8 As System.Windows.Forms.Label
    Public WithEvents lblStatic_7 As System.Windows.Forms.Label
    Public WithEvents lblStatic_6 As System.Windows.Forms.Label
    Public WithEvents lblStatic_5 As System.Windows.Forms.Label
    Public WithEvents lblStatic_4 As System.Windows.Forms.Label
    Public WithEvents lblStatic_3 As System.Windows.Forms.Label
    Public WithEvents lblStatic_2 As System.Windows.Forms.Label
    Public WithEvents lblStatic_1 As System.Windows.Forms.Label
    Public WithEvents lblStatic_0 As System.Windows.Forms.Label
    Friend WithEvents flexDuctCalc As C1.Win.C1FlexGrid.C1FlexGrid
    Public WithEvents cmdCalc_3 As System.Windows.Forms.Button
    Public WithEvents cmdCalc_4 As System.Windows.Forms.Button
    Public WithEvents cmdCalc_5 As System.Windows.Forms.Button
    Public WithEvents cmdCalc_6 As System.Windows.Forms.Button
    Public WithEvents cmdCalc_7 As System.Windows.Forms.Button
    Public WithEvents cmdCalc_8 As System.Windows.Forms.Button
    Public WithEvents cmdCalc_9 As System.Windows.Forms.Button
    Friend WithEvents cboNotch As System.Windows.Forms.ComboBox
    Friend WithEvents lstNotchOnOff As System.Windows.Forms.ListBox
    Friend WithEvents lstSyurui As System.Windows.Forms.ListBox
    Friend WithEvents lblTASKMode As System.Windows.Forms.Label
    Friend WithEvents txtZeta As System.Windows.Forms.TextBox
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lblP As System.Windows.Forms.Label
    Public WithEvents chkKikiListPes As System.Windows.Forms.CheckBox
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
Me.cmdSA = New System.Windows.Forms.Button
Me.cmdRA = New System.Windows.Forms.Button
Me.cmdCalc_2 = New System.Windows.Forms.Button
Me.cmdCalc_1 = New System.Windows.Forms.Button
Me.txtInput_4 = New System.Windows.Forms.TextBox
Me.txtCalQ = New System.Windows.Forms.TextBox
Me.cmdCalc_0 = New System.Windows.Forms.Button
Me.txtInput_3 = New System.Windows.Forms.TextBox
Me.txtInput_2 = New System.Windows.Forms.TextBox
Me.txtInput_1 = New System.Windows.Forms.TextBox
Me.txtInput_0 = New System.Windows.Forms.TextBox
Me.cboSyu = New System.Windows.Forms.ComboBox
Me.picPQ = New System.Windows.Forms.PictureBox
Me.cmdCancel = New System.Windows.Forms.Button
Me.cmdApply = New System.Windows.Forms.Button
Me.lblStatic_10 = New System.Windows.Forms.Label
Me.lblStatic_15 = New System.Windows.Forms.Label
Me.lblStatic_14 = New System.Windows.Forms.Label
Me.lblP1 = New System.Windows.Forms.Label
Me.lblQ1 = New System.Windows.Forms.Label
Me.lblFDHinban = New System.Windows.Forms.Label
Me.lblHinban = New System.Windows.Forms.Label
Me.lblKiki = New System.Windows.Forms.Label
Me.lblStatic_12 = New System.Windows.Forms.Label
Me.lblStatic_11 = New System.Windows.Forms.Label
Me.lblStatic_9 = New System.Windows.Forms.Label
Me.lblStatic_8 = New System.Windows.Forms.Label
Me.lblStatic_7 = New System.Windows.Forms.Label
Me.lblStatic_6 = New System.Windows.Forms.Label
Me.lblStatic_5 = New System.Windows.Forms.Label
Me.lblStatic_4 = New System.Windows.Forms.Label
Me.lblStatic_3 = New System.Windows.Forms.Label
Me.lblStatic_2 = New System.Windows.Forms.Label
Me.lblStatic_1 = New System.Windows.Forms.Label
Me.lblStatic_0 = New System.Windows.Forms.Label
Me.flexDuctCalc = New C1.Win.C1FlexGrid.C1FlexGrid
Me.cmdCalc_3 = New System.Windows.Forms.Button
Me.cmdCalc_4 = New System.Windows.Forms.Button
Me.cmdCalc_5 = New System.Windows.Forms.Button
Me.cmdCalc_6 = New System.Windows.Forms.Button
Me.cmdCalc_7 = New System.Windows.Forms.Button
Me.cmdCalc_8 = New System.Windows.Forms.Button
Me.cmdCalc_9 = New System.Windows.Forms.Button
Me.cboNotch = New System.Windows.Forms.ComboBox
Me.lstNotchOnOff = New System.Windows.Forms.ListBox
Me.lstSyurui = New System.Windows.Forms.ListBox
Me.lblTASKMode = New System.Windows.Forms.Label
Me.txtZeta = New System.Windows.Forms.TextBox
Me.lbl4 = New System.Windows.Forms.Label
Me.lblP = New System.Windows.Forms.Label
Me.chkKikiListPes = New System.Windows.Forms.CheckBox
CType(Me.picPQ, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.flexDuctCalc, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'cmdSA
'
Me.cmdSA.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdSA.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdSA.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdSA.Location = New System.Drawing.Point(8, 334)
Me.cmdSA.Name = "cmdSA"
Me.cmdSA.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdSA.Size = New System.Drawing.Size(41, 25)
Me.cmdSA.TabIndex = 35
Me.cmdSA.Text = "給気"
Me.cmdSA.UseVisualStyleBackColor = False
'
'cmdRA
'
Me.cmdRA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
Me.cmdRA.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdRA.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdRA.Location = New System.Drawing.Point(8, 300)
Me.cmdRA.Name = "cmdRA"
Me.cmdRA.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdRA.Size = New System.Drawing.Size(41, 25)
Me.cmdRA.TabIndex = 34
Me.cmdRA.Text = "排気"
Me.cmdRA.UseVisualStyleBackColor = False
'
'cmdCalc_2
'
Me.cmdCalc_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdCalc_2.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCalc_2.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCalc_2.Location = New System.Drawing.Point(67, 368)
Me.cmdCalc_2.Name = "cmdCalc_2"
Me.cmdCalc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCalc_2.Size = New System.Drawing.Size(107, 25)
Me.cmdCalc_2.TabIndex = 7
Me.cmdCalc_2.Text = "弱ﾉｯﾁ　計算開始"
Me.cmdCalc_2.UseVisualStyleBackColor = False
Me.cmdCalc_2.Visible = False
'
'cmdCalc_1
'
Me.cmdCalc_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdCalc_1.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCalc_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCalc_1.Location = New System.Drawing.Point(67, 334)
Me.cmdCalc_1.Name = "cmdCalc_1"
Me.cmdCalc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCalc_1.Size = New System.Drawing.Size(107, 25)
Me.cmdCalc_1.TabIndex = 6
Me.cmdCalc_1.Text = "中ﾉｯﾁ　計算開始"
Me.cmdCalc_1.UseVisualStyleBackColor = False
Me.cmdCalc_1.Visible = False
'
'txtInput_4
'
Me.txtInput_4.AcceptsReturn = True
Me.txtInput_4.BackColor = System.Drawing.SystemColors.Window
Me.txtInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtInput_4.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtInput_4.Location = New System.Drawing.Point(608, 180)
Me.txtInput_4.MaxLength = 0
Me.txtInput_4.Name = "txtInput_4"
Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtInput_4.Size = New System.Drawing.Size(41, 19)
Me.txtInput_4.TabIndex = 30
Me.txtInput_4.Visible = False
'
'txtCalQ
'
Me.txtCalQ.AcceptsReturn = True
Me.txtCalQ.BackColor = System.Drawing.SystemColors.Window
Me.txtCalQ.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtCalQ.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtCalQ.Location = New System.Drawing.Point(608, 204)
Me.txtCalQ.MaxLength = 0
Me.txtCalQ.Name = "txtCalQ"
Me.txtCalQ.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtCalQ.Size = New System.Drawing.Size(41, 19)
Me.txtCalQ.TabIndex = 29
Me.txtCalQ.Text = "Text1"
Me.txtCalQ.Visible = False
'
'cmdCalc_0
'
Me.cmdCalc_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdCalc_0.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCalc_0.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCalc_0.Location = New System.Drawing.Point(67, 300)
Me.cmdCalc_0.Name = "cmdCalc_0"
Me.cmdCalc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCalc_0.Size = New System.Drawing.Size(107, 25)
Me.cmdCalc_0.TabIndex = 5
Me.cmdCalc_0.Text = "強ﾉｯﾁ　計算開始"
Me.cmdCalc_0.UseVisualStyleBackColor = False
'
'txtInput_3
'
Me.txtInput_3.AcceptsReturn = True
Me.txtInput_3.BackColor = System.Drawing.SystemColors.Window
Me.txtInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtInput_3.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtInput_3.Location = New System.Drawing.Point(88, 264)
Me.txtInput_3.MaxLength = 0
Me.txtInput_3.Name = "txtInput_3"
Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtInput_3.Size = New System.Drawing.Size(41, 19)
Me.txtInput_3.TabIndex = 4
'
'txtInput_2
'
Me.txtInput_2.AcceptsReturn = True
Me.txtInput_2.BackColor = System.Drawing.SystemColors.Window
Me.txtInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtInput_2.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtInput_2.Location = New System.Drawing.Point(88, 237)
Me.txtInput_2.MaxLength = 0
Me.txtInput_2.Name = "txtInput_2"
Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtInput_2.Size = New System.Drawing.Size(41, 19)
Me.txtInput_2.TabIndex = 3
'
'txtInput_1
'
Me.txtInput_1.AcceptsReturn = True
Me.txtInput_1.BackColor = System.Drawing.SystemColors.Window
Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtInput_1.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtInput_1.Location = New System.Drawing.Point(88, 210)
Me.txtInput_1.MaxLength = 0
Me.txtInput_1.Name = "txtInput_1"
Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtInput_1.Size = New System.Drawing.Size(41, 19)
Me.txtInput_1.TabIndex = 2
'
'txtInput_0
'
Me.txtInput_0.AcceptsReturn = True
Me.txtInput_0.BackColor = System.Drawing.SystemColors.Window
Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtInput_0.ImeMode = System.Windows.Forms.ImeMode.Off
Me.txtInput_0.Location = New System.Drawing.Point(88, 184)
Me.txtInput_0.MaxLength = 0
Me.txtInput_0.Name = "txtInput_0"
Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtInput_0.Size = New System.Drawing.Size(41, 19)
Me.txtInput_0.TabIndex = 1
'
'cboSyu
'
Me.cboSyu.BackColor = System.Drawing.SystemColors.Window
Me.cboSyu.Cursor = System.Windows.Forms.Cursors.Default
Me.cboSyu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cboSyu.ForeColor = System.Drawing.SystemColors.WindowText
Me.cboSyu.Location = New System.Drawing.Point(88, 153)
Me.cboSyu.Name = "cboSyu"
Me.cboSyu.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cboSyu.Size = New System.Drawing.Size(167, 20)
Me.cboSyu.TabIndex = 0
'
'picPQ
'
Me.picPQ.BackColor = System.Drawing.Color.White
Me.picPQ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.picPQ.Cursor = System.Windows.Forms.Cursors.Default
Me.picPQ.ForeColor = System.Drawing.SystemColors.ControlText
Me.picPQ.Location = New System.Drawing.Point(408, 20)
Me.picPQ.Name = "picPQ"
Me.picPQ.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.picPQ.Size = New System.Drawing.Size(241, 153)
Me.picPQ.TabIndex = 8
Me.picPQ.TabStop = False
'
'cmdCancel
'
Me.cmdCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCancel.Location = New System.Drawing.Point(584, 500)
Me.cmdCancel.Name = "cmdCancel"
Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
Me.cmdCancel.TabIndex = 16
Me.cmdCancel.Text = "ｷｬﾝｾﾙ"
Me.cmdCancel.UseVisualStyleBackColor = False
'
'cmdApply
'
Me.cmdApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdApply.Location = New System.Drawing.Point(496, 500)
Me.cmdApply.Name = "cmdApply"
Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdApply.Size = New System.Drawing.Size(81, 25)
Me.cmdApply.TabIndex = 15
Me.cmdApply.Text = "適用(&A)"
Me.cmdApply.UseVisualStyleBackColor = False
'
'lblStatic_10
'
Me.lblStatic_10.AutoSize = True
Me.lblStatic_10.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_10.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_10.ForeColor = System.Drawing.Color.Blue
Me.lblStatic_10.Location = New System.Drawing.Point(87, 136)
Me.lblStatic_10.Name = "lblStatic_10"
Me.lblStatic_10.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_10.Size = New System.Drawing.Size(169, 12)
Me.lblStatic_10.TabIndex = 33
Me.lblStatic_10.Text = "※ﾀﾞｸﾄ材料は現地手配願います。"
'
'lblStatic_15
'
Me.lblStatic_15.AutoSize = True
Me.lblStatic_15.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_15.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_15.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_15.Location = New System.Drawing.Point(528, 203)
Me.lblStatic_15.Name = "lblStatic_15"
Me.lblStatic_15.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_15.Size = New System.Drawing.Size(21, 13)
Me.lblStatic_15.TabIndex = 27
Me.lblStatic_15.Text = "Pa"
'
'lblStatic_14
'
Me.lblStatic_14.AutoSize = True
Me.lblStatic_14.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_14.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_14.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_14.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_14.Location = New System.Drawing.Point(528, 183)
Me.lblStatic_14.Name = "lblStatic_14"
Me.lblStatic_14.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_14.Size = New System.Drawing.Size(38, 13)
Me.lblStatic_14.TabIndex = 26
Me.lblStatic_14.Text = "m3/h"
'
'lblP1
'
Me.lblP1.BackColor = System.Drawing.Color.Transparent
Me.lblP1.Cursor = System.Windows.Forms.Cursors.Default
Me.lblP1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblP1.ForeColor = System.Drawing.Color.Blue
Me.lblP1.Location = New System.Drawing.Point(472, 203)
Me.lblP1.Name = "lblP1"
Me.lblP1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblP1.Size = New System.Drawing.Size(41, 13)
Me.lblP1.TabIndex = 25
'
'lblQ1
'
Me.lblQ1.BackColor = System.Drawing.Color.Transparent
Me.lblQ1.Cursor = System.Windows.Forms.Cursors.Default
Me.lblQ1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblQ1.ForeColor = System.Drawing.Color.Blue
Me.lblQ1.Location = New System.Drawing.Point(472, 183)
Me.lblQ1.Name = "lblQ1"
Me.lblQ1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblQ1.Size = New System.Drawing.Size(41, 13)
Me.lblQ1.TabIndex = 24
'
'lblFDHinban
'
Me.lblFDHinban.BackColor = System.Drawing.Color.Transparent
Me.lblFDHinban.Cursor = System.Windows.Forms.Cursors.Default
Me.lblFDHinban.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblFDHinban.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblFDHinban.Location = New System.Drawing.Point(96, 94)
Me.lblFDHinban.Name = "lblFDHinban"
Me.lblFDHinban.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblFDHinban.Size = New System.Drawing.Size(140, 13)
Me.lblFDHinban.TabIndex = 23
'
'lblHinban
'
Me.lblHinban.AutoSize = True
Me.lblHinban.BackColor = System.Drawing.Color.Transparent
Me.lblHinban.Cursor = System.Windows.Forms.Cursors.Default
Me.lblHinban.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblHinban.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblHinban.Location = New System.Drawing.Point(96, 67)
Me.lblHinban.Name = "lblHinban"
Me.lblHinban.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblHinban.Size = New System.Drawing.Size(0, 13)
Me.lblHinban.TabIndex = 22
'
'lblKiki
'
Me.lblKiki.AutoSize = True
Me.lblKiki.BackColor = System.Drawing.Color.Transparent
Me.lblKiki.Cursor = System.Windows.Forms.Cursors.Default
Me.lblKiki.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblKiki.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblKiki.Location = New System.Drawing.Point(96, 40)
Me.lblKiki.Name = "lblKiki"
Me.lblKiki.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblKiki.Size = New System.Drawing.Size(0, 13)
Me.lblKiki.TabIndex = 21
'
'lblStatic_12
'
Me.lblStatic_12.AutoSize = True
Me.lblStatic_12.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_12.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_12.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_12.Location = New System.Drawing.Point(400, 203)
Me.lblStatic_12.Name = "lblStatic_12"
Me.lblStatic_12.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_12.Size = New System.Drawing.Size(66, 13)
Me.lblStatic_12.TabIndex = 20
Me.lblStatic_12.Text = "計算静圧："
'
'lblStatic_11
'
Me.lblStatic_11.AutoSize = True
Me.lblStatic_11.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_11.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_11.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_11.Location = New System.Drawing.Point(400, 183)
Me.lblStatic_11.Name = "lblStatic_11"
Me.lblStatic_11.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_11.Size = New System.Drawing.Size(66, 13)
Me.lblStatic_11.TabIndex = 19
Me.lblStatic_11.Text = "有効風量："
'
'lblStatic_9
'
Me.lblStatic_9.AutoSize = True
Me.lblStatic_9.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_9.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_9.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_9.Location = New System.Drawing.Point(37, 267)
Me.lblStatic_9.Name = "lblStatic_9"
Me.lblStatic_9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_9.Size = New System.Drawing.Size(48, 13)
Me.lblStatic_9.TabIndex = 18
Me.lblStatic_9.Text = "曲り数："
'
'lblStatic_8
'
Me.lblStatic_8.AutoSize = True
Me.lblStatic_8.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_8.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_8.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_8.Location = New System.Drawing.Point(12, 240)
Me.lblStatic_8.Name = "lblStatic_8"
Me.lblStatic_8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_8.Size = New System.Drawing.Size(77, 13)
Me.lblStatic_8.TabIndex = 17
Me.lblStatic_8.Text = "ﾀﾞｸﾄ長さ(m)："
'
'lblStatic_7
'
Me.lblStatic_7.AutoSize = True
Me.lblStatic_7.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_7.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_7.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_7.Location = New System.Drawing.Point(10, 214)
Me.lblStatic_7.Name = "lblStatic_7"
Me.lblStatic_7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_7.Size = New System.Drawing.Size(79, 13)
Me.lblStatic_7.TabIndex = 16
Me.lblStatic_7.Text = "損失係数ζ："
'
'lblStatic_6
'
Me.lblStatic_6.AutoSize = True
Me.lblStatic_6.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_6.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_6.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_6.Location = New System.Drawing.Point(47, 187)
Me.lblStatic_6.Name = "lblStatic_6"
Me.lblStatic_6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_6.Size = New System.Drawing.Size(40, 13)
Me.lblStatic_6.TabIndex = 15
Me.lblStatic_6.Text = "λ値："
'
'lblStatic_5
'
Me.lblStatic_5.AutoSize = True
Me.lblStatic_5.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_5.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_5.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_5.Location = New System.Drawing.Point(27, 160)
Me.lblStatic_5.Name = "lblStatic_5"
Me.lblStatic_5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_5.Size = New System.Drawing.Size(63, 13)
Me.lblStatic_5.TabIndex = 14
Me.lblStatic_5.Text = "ﾀﾞｸﾄ種類："
'
'lblStatic_4
'
Me.lblStatic_4.AutoSize = True
Me.lblStatic_4.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_4.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_4.ForeColor = System.Drawing.Color.Blue
Me.lblStatic_4.Location = New System.Drawing.Point(7, 134)
Me.lblStatic_4.Name = "lblStatic_4"
Me.lblStatic_4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_4.Size = New System.Drawing.Size(74, 13)
Me.lblStatic_4.TabIndex = 13
Me.lblStatic_4.Text = "【ダクト設定】"
'
'lblStatic_3
'
Me.lblStatic_3.AutoSize = True
Me.lblStatic_3.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_3.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_3.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_3.Location = New System.Drawing.Point(27, 94)
Me.lblStatic_3.Name = "lblStatic_3"
Me.lblStatic_3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_3.Size = New System.Drawing.Size(69, 13)
Me.lblStatic_3.TabIndex = 12
Me.lblStatic_3.Text = "フード品番："
'
'lblStatic_2
'
Me.lblStatic_2.AutoSize = True
Me.lblStatic_2.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_2.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_2.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_2.Location = New System.Drawing.Point(27, 67)
Me.lblStatic_2.Name = "lblStatic_2"
Me.lblStatic_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_2.Size = New System.Drawing.Size(66, 13)
Me.lblStatic_2.TabIndex = 11
Me.lblStatic_2.Text = "本体品番："
'
'lblStatic_1
'
Me.lblStatic_1.AutoSize = True
Me.lblStatic_1.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_1.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStatic_1.Location = New System.Drawing.Point(27, 40)
Me.lblStatic_1.Name = "lblStatic_1"
Me.lblStatic_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_1.Size = New System.Drawing.Size(66, 13)
Me.lblStatic_1.TabIndex = 10
Me.lblStatic_1.Text = "機器種類："
'
'lblStatic_0
'
Me.lblStatic_0.AutoSize = True
Me.lblStatic_0.BackColor = System.Drawing.Color.Transparent
Me.lblStatic_0.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStatic_0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblStatic_0.ForeColor = System.Drawing.Color.Blue
Me.lblStatic_0.Location = New System.Drawing.Point(7, 14)
Me.lblStatic_0.Name = "lblStatic_0"
Me.lblStatic_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStatic_0.Size = New System.Drawing.Size(73, 13)
Me.lblStatic_0.TabIndex = 9
Me.lblStatic_0.Text = "【機器情報】"
'
'flexDuctCalc
'
Me.flexDuctCalc.ColumnInfo = "3,2,0,0,0,80,Columns:0{Width:67;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:220;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9)
Me.flexDuctCalc.Location = New System.Drawing.Point(336, 228)
Me.flexDuctCalc.Name = "flexDuctCalc"
Me.flexDuctCalc.Rows.Count = 16
Me.flexDuctCalc.Rows.DefaultSize = 16
Me.flexDuctCalc.ScrollBars = System.Windows.Forms.ScrollBars.None
Me.flexDuctCalc.Size = New System.Drawing.Size(353, 266)
Me.flexDuctCalc.TabIndex = 36
'
'cmdCalc_3
'
Me.cmdCalc_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdCalc_3.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCalc_3.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCalc_3.Location = New System.Drawing.Point(67, 402)
Me.cmdCalc_3.Name = "cmdCalc_3"
Me.cmdCalc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCalc_3.Size = New System.Drawing.Size(107, 25)
Me.cmdCalc_3.TabIndex = 8
Me.cmdCalc_3.Text = "強ﾉｯﾁ　計算開始"
Me.cmdCalc_3.UseVisualStyleBackColor = False
'
'cmdCalc_4
'
Me.cmdCalc_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdCalc_4.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCalc_4.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCalc_4.Location = New System.Drawing.Point(67, 436)
Me.cmdCalc_4.Name = "cmdCalc_4"
Me.cmdCalc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCalc_4.Size = New System.Drawing.Size(107, 25)
Me.cmdCalc_4.TabIndex = 9
Me.cmdCalc_4.Text = "強ﾉｯﾁ　計算開始"
Me.cmdCalc_4.UseVisualStyleBackColor = False
'
'cmdCalc_5
'
Me.cmdCalc_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdCalc_5.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCalc_5.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCalc_5.Location = New System.Drawing.Point(195, 300)
Me.cmdCalc_5.Name = "cmdCalc_5"
Me.cmdCalc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCalc_5.Size = New System.Drawing.Size(107, 25)
Me.cmdCalc_5.TabIndex = 10
Me.cmdCalc_5.Text = "強ﾉｯﾁ　計算開始"
Me.cmdCalc_5.UseVisualStyleBackColor = False
'
'cmdCalc_6
'
Me.cmdCalc_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdCalc_6.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCalc_6.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCalc_6.Location = New System.Drawing.Point(195, 334)
Me.cmdCalc_6.Name = "cmdCalc_6"
Me.cmdCalc_6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCalc_6.Size = New System.Drawing.Size(107, 25)
Me.cmdCalc_6.TabIndex = 11
Me.cmdCalc_6.Text = "強ﾉｯﾁ　計算開始"
Me.cmdCalc_6.UseVisualStyleBackColor = False
'
'cmdCalc_7
'
Me.cmdCalc_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdCalc_7.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCalc_7.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCalc_7.Location = New System.Drawing.Point(195, 368)
Me.cmdCalc_7.Name = "cmdCalc_7"
Me.cmdCalc_7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCalc_7.Size = New System.Drawing.Size(107, 25)
Me.cmdCalc_7.TabIndex = 12
Me.cmdCalc_7.Text = "強ﾉｯﾁ　計算開始"
Me.cmdCalc_7.UseVisualStyleBackColor = False
'
'cmdCalc_8
'
Me.cmdCalc_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdCalc_8.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCalc_8.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCalc_8.Location = New System.Drawing.Point(195, 402)
Me.cmdCalc_8.Name = "cmdCalc_8"
Me.cmdCalc_8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCalc_8.Size = New System.Drawing.Size(107, 25)
Me.cmdCalc_8.TabIndex = 13
Me.cmdCalc_8.Text = "強ﾉｯﾁ　計算開始"
Me.cmdCalc_8.UseVisualStyleBackColor = False
'
'cmdCalc_9
'
Me.cmdCalc_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.cmdCalc_9.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCalc_9.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCalc_9.Location = New System.Drawing.Point(195, 436)
Me.cmdCalc_9.Name = "cmdCalc_9"
Me.cmdCalc_9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCalc_9.Size = New System.Drawing.Size(107, 25)
Me.cmdCalc_9.TabIndex = 14
Me.cmdCalc_9.Text = "強ﾉｯﾁ　計算開始"
Me.cmdCalc_9.UseVisualStyleBackColor = False
'
'cboNotch
'
Me.cboNotch.FormattingEnabled = True
Me.cboNotch.Location = New System.Drawing.Point(149, 20)
Me.cboNotch.Name = "cboNotch"
Me.cboNotch.Size = New System.Drawing.Size(48, 20)
Me.cboNotch.TabIndex = 37
Me.cboNotch.Visible = False
'
'lstNotchOnOff
'
Me.lstNotchOnOff.FormattingEnabled = True
Me.lstNotchOnOff.ItemHeight = 12
Me.lstNotchOnOff.Location = New System.Drawing.Point(337, 17)
Me.lstNotchOnOff.Name = "lstNotchOnOff"
Me.lstNotchOnOff.Size = New System.Drawing.Size(32, 28)
Me.lstNotchOnOff.TabIndex = 38
Me.lstNotchOnOff.Visible = False
'
'lstSyurui
'
Me.lstSyurui.FormattingEnabled = True
Me.lstSyurui.ItemHeight = 12
Me.lstSyurui.Location = New System.Drawing.Point(375, 14)
Me.lstSyurui.Name = "lstSyurui"
Me.lstSyurui.Size = New System.Drawing.Size(21, 28)
Me.lstSyurui.TabIndex = 39
Me.lstSyurui.Visible = False
'
'lblTASKMode
'
Me.lblTASKMode.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblTASKMode.Location = New System.Drawing.Point(18, 502)
Me.lblTASKMode.Name = "lblTASKMode"
Me.lblTASKMode.Size = New System.Drawing.Size(384, 29)
Me.lblTASKMode.TabIndex = 40
Me.lblTASKMode.Text = "Label1"
Me.lblTASKMode.Visible = False
'
'txtZeta
'
Me.txtZeta.Location = New System.Drawing.Point(315, 91)
Me.txtZeta.Name = "txtZeta"
Me.txtZeta.Size = New System.Drawing.Size(38, 19)
Me.txtZeta.TabIndex = 120
Me.txtZeta.Visible = False
'
'lbl4
'
Me.lbl4.AutoSize = True
Me.lbl4.BackColor = System.Drawing.Color.Transparent
Me.lbl4.Location = New System.Drawing.Point(233, 94)
Me.lbl4.Name = "lbl4"
Me.lbl4.Size = New System.Drawing.Size(35, 12)
Me.lbl4.TabIndex = 119
Me.lbl4.Text = "ζ値："
Me.lbl4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'lblP
'
Me.lblP.AutoSize = True
Me.lblP.BackColor = System.Drawing.Color.Transparent
Me.lblP.Location = New System.Drawing.Point(274, 94)
Me.lblP.Name = "lblP"
Me.lblP.Size = New System.Drawing.Size(24, 12)
Me.lblP.TabIndex = 118
Me.lblP.Text = "lblP"
Me.lblP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'chkKikiListPes
'
Me.chkKikiListPes.AutoSize = True
Me.chkKikiListPes.BackColor = System.Drawing.Color.Transparent
Me.chkKikiListPes.Cursor = System.Windows.Forms.Cursors.Default
Me.chkKikiListPes.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkKikiListPes.Location = New System.Drawing.Point(266, 155)
Me.chkKikiListPes.Name = "chkKikiListPes"
Me.chkKikiListPes.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkKikiListPes.Size = New System.Drawing.Size(103, 16)
Me.chkKikiListPes.TabIndex = 121
Me.chkKikiListPes.Text = "標準リストに戻す"
Me.chkKikiListPes.UseVisualStyleBackColor = False
Me.chkKikiListPes.Visible = False
'
'frmHinPQDuct
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.BackgroundImage = My.Resources.Resources.BackBaigeLight
Me.ClientSize = New System.Drawing.Size(709, 540)
Me.Controls.Add(Me.chkKikiListPes)
Me.Controls.Add(Me.txtZeta)
Me.Controls.Add(Me.lbl4)
Me.Controls.Add(Me.lblP)
Me.Controls.Add(Me.lblTASKMode)
Me.Controls.Add(Me.lstSyurui)
Me.Controls.Add(Me.lstNotchOnOff)
Me.Controls.Add(Me.cboNotch)
Me.Controls.Add(Me.cmdCalc_9)
Me.Controls.Add(Me.cmdCalc_8)
Me.Controls.Add(Me.cmdCalc_7)
Me.Controls.Add(Me.cmdCalc_6)
Me.Controls.Add(Me.cmdCalc_5)
Me.Controls.Add(Me.cmdCalc_4)
Me.Controls.Add(Me.cmdCalc_3)
Me.Controls.Add(Me.flexDuctCalc)
Me.Controls.Add(Me.cmdSA)
Me.Controls.Add(Me.cmdRA)
Me.Controls.Add(Me.cmdCalc_2)
Me.Controls.Add(Me.cmdCalc_1)
Me.Controls.Add(Me.txtInput_4)
Me.Controls.Add(Me.txtCalQ)
Me.Controls.Add(Me.cmdCalc_0)
Me.Controls.Add(Me.txtInput_3)
Me.Controls.Add(Me.txtInput_2)
Me.Controls.Add(Me.txtInput_1)
Me.Controls.Add(Me.txtInput_0)
Me.Controls.Add(Me.cboSyu)
Me.Controls.Add(Me.picPQ)
Me.Controls.Add(Me.cmdCancel)
Me.Controls.Add(Me.cmdApply)
Me.Controls.Add(Me.lblStatic_10)
Me.Controls.Add(Me.lblStatic_15)
Me.Controls.Add(Me.lblStatic_14)
Me.Controls.Add(Me.lblP1)
Me.Controls.Add(Me.lblQ1)
Me.Controls.Add(Me.lblFDHinban)
Me.Controls.Add(Me.lblHinban)
Me.Controls.Add(Me.lblKiki)
Me.Controls.Add(Me.lblStatic_12)
Me.Controls.Add(Me.lblStatic_11)
Me.Controls.Add(Me.lblStatic_9)
Me.Controls.Add(Me.lblStatic_8)
Me.Controls.Add(Me.lblStatic_7)
Me.Controls.Add(Me.lblStatic_6)
Me.Controls.Add(Me.lblStatic_5)
Me.Controls.Add(Me.lblStatic_4)
Me.Controls.Add(Me.lblStatic_3)
Me.Controls.Add(Me.lblStatic_2)
Me.Controls.Add(Me.lblStatic_1)
Me.Controls.Add(Me.lblStatic_0)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Location = New System.Drawing.Point(4, 23)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmHinPQDuct"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "ダクト計算"
CType(Me.picPQ, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.flexDuctCalc, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
