Partial Class frmHinban
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHinban))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtNoch = New System.Windows.Forms.TextBox()
        Me.txtHinban_1 = New System.Windows.Forms.TextBox()
        Me.txtHinban_0 = New System.Windows.Forms.TextBox()
        Me.fraStatic = New System.Windows.Forms.GroupBox()
        Me.lblHinbanL = New System.Windows.Forms.Label()
        Me.lstKikiFlg_N_All = New System.Windows.Forms.ListBox()
        Me.lstSW_ONOFF = New System.Windows.Forms.ListBox()
        Me.gboxAmi = New System.Windows.Forms.GroupBox()
        Me.optAmi_1 = New System.Windows.Forms.RadioButton()
        Me.optAmi_0 = New System.Windows.Forms.RadioButton()
        Me.lblAmi = New System.Windows.Forms.Label()
        Me.gboxGarari = New System.Windows.Forms.GroupBox()
        Me.optGarari_1 = New System.Windows.Forms.RadioButton()
        Me.optGarari_0 = New System.Windows.Forms.RadioButton()
        Me.lblGarari = New System.Windows.Forms.Label()
        Me.cboZaisitu = New System.Windows.Forms.ComboBox()
        Me.chkKikiListPes = New System.Windows.Forms.CheckBox()
        Me.cboFYVB = New System.Windows.Forms.ComboBox()
        Me.lblFYVB = New System.Windows.Forms.Label()
        Me.fraKiki = New System.Windows.Forms.GroupBox()
        Me.chkSeisanFlg2 = New System.Windows.Forms.CheckBox()
        Me.chkSeisanFlg = New System.Windows.Forms.CheckBox()
        Me.chkKikiListPesHood = New System.Windows.Forms.CheckBox()
        Me.cmdSelect_1 = New System.Windows.Forms.Button()
        Me.flexKiki = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.flexHinbanDummy = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmdSelect_0 = New System.Windows.Forms.Button()
        Me.leadKiki = New AxLEADLib.AxLEAD()
        Me.cmdDuctExten = New System.Windows.Forms.Button()
        Me.cmdDuctSyu = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDuctNotchType = New System.Windows.Forms.Label()
        Me.lblDuctSelectNotch = New System.Windows.Forms.Label()
        Me.lblHantei = New System.Windows.Forms.Label()
        Me.lblNeed3 = New System.Windows.Forms.Label()
        Me.lblNT2 = New System.Windows.Forms.Label()
        Me.lblNQ2 = New System.Windows.Forms.Label()
        Me.lblNeed2 = New System.Windows.Forms.Label()
        Me.lblNT1 = New System.Windows.Forms.Label()
        Me.lblNQ1 = New System.Windows.Forms.Label()
        Me.lblDummy = New System.Windows.Forms.Label()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.flexHinban = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblDaisu = New System.Windows.Forms.Label()
        Me.txtMax = New System.Windows.Forms.TextBox()
        Me.NumDai = New System.Windows.Forms.NumericUpDown()
        Me.lblNeed = New System.Windows.Forms.Label()
        Me.lblNT0 = New System.Windows.Forms.Label()
        Me.lblNQ0 = New System.Windows.Forms.Label()
        Me.lblStatic_12 = New System.Windows.Forms.Label()
        Me.lblStatic_15 = New System.Windows.Forms.Label()
        Me.lblStatic_22 = New System.Windows.Forms.Label()
        Me.lblStatic_21 = New System.Windows.Forms.Label()
        Me.lblStatic_20 = New System.Windows.Forms.Label()
        Me.lblStatic_19 = New System.Windows.Forms.Label()
        Me.lblQIn = New System.Windows.Forms.Label()
        Me.lblStatic_17 = New System.Windows.Forms.Label()
        Me.lblQ = New System.Windows.Forms.Label()
        Me.lblQOut = New System.Windows.Forms.Label()
        Me.lblStatic_14 = New System.Windows.Forms.Label()
        Me.lblCRType = New System.Windows.Forms.Label()
        Me.cmdColor = New System.Windows.Forms.Button()
        Me.lblLVMainPN = New System.Windows.Forms.Label()
        Me.lblCRName = New System.Windows.Forms.Label()
        Me.lblHinbanPN = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblStatic_23 = New System.Windows.Forms.Label()
        Me.cboUse = New System.Windows.Forms.ComboBox()
        Me.lblUse = New System.Windows.Forms.Label()
        Me.gboxFD = New System.Windows.Forms.GroupBox()
        Me.optFD_1 = New System.Windows.Forms.RadioButton()
        Me.optFD_0 = New System.Windows.Forms.RadioButton()
        Me.cmdDuctDel = New System.Windows.Forms.Button()
        Me.dgView = New System.Windows.Forms.DataGridView()
        Me.lblDuct = New System.Windows.Forms.Label()
        Me.cmdDuctCalc = New System.Windows.Forms.Button()
        Me.chkHinsyu = New System.Windows.Forms.CheckBox()
        Me.chkFree = New System.Windows.Forms.CheckBox()
        Me.cmdSentei = New System.Windows.Forms.Button()
        Me.chkWire = New System.Windows.Forms.CheckBox()
        Me.cmdQhiBu = New System.Windows.Forms.Button()
        Me.lblStatic_11 = New System.Windows.Forms.Label()
        Me.cboShape = New System.Windows.Forms.ComboBox()
        Me.lblStatic_7 = New System.Windows.Forms.Label()
        Me.cboLH = New System.Windows.Forms.ComboBox()
        Me.lblStatic_3 = New System.Windows.Forms.Label()
        Me.cboColor = New System.Windows.Forms.ComboBox()
        Me.lblStatic_9 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.leadHinban_2 = New AxLEADLib.AxLEAD()
        Me.lblHinban_2 = New System.Windows.Forms.Label()
        Me.lblStatic_6 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.leadHinban_1 = New AxLEADLib.AxLEAD()
        Me.lblHinban_1 = New System.Windows.Forms.Label()
        Me.lblStatic_5 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.leadHinban_0 = New AxLEADLib.AxLEAD()
        Me.lblHinban_0 = New System.Windows.Forms.Label()
        Me.lblStatic_4 = New System.Windows.Forms.Label()
        Me.cboRoomType = New System.Windows.Forms.ComboBox()
        Me.lblStatic_2 = New System.Windows.Forms.Label()
        Me.cboKikiSyu = New System.Windows.Forms.ComboBox()
        Me.lblStatic_0 = New System.Windows.Forms.Label()
        Me.cmdLouver = New System.Windows.Forms.Button()
        Me.cmdHontai_2 = New System.Windows.Forms.Button()
        Me.cmdHontai_1 = New System.Windows.Forms.Button()
        Me.cmdHontai_0 = New System.Windows.Forms.Button()
        Me.lblStatic_13 = New System.Windows.Forms.Label()
        Me.chkSw = New System.Windows.Forms.CheckBox()
        Me.cboSw = New System.Windows.Forms.ComboBox()
        Me.lblNeedQ = New System.Windows.Forms.Label()
        Me.lblStatic_10 = New System.Windows.Forms.Label()
        Me.lblRoomName = New System.Windows.Forms.Label()
        Me.lblStatic_8 = New System.Windows.Forms.Label()
        Me.lstKikiType = New System.Windows.Forms.ListBox()
        Me.lstKikiFlg_N = New System.Windows.Forms.ListBox()
        Me.lstHoodCtrl = New System.Windows.Forms.ListBox()
        Me.lstUseCode = New System.Windows.Forms.ListBox()
        Me.lstShapeCode = New System.Windows.Forms.ListBox()
        Me.lstZaiCode = New System.Windows.Forms.ListBox()
        Me.lstRecNo_All = New System.Windows.Forms.ListBox()
        Me.fraStatic.SuspendLayout()
        Me.gboxAmi.SuspendLayout()
        Me.gboxGarari.SuspendLayout()
        Me.fraKiki.SuspendLayout()
        CType(Me.flexKiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexHinbanDummy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.leadKiki, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.flexHinban, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumDai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboxFD.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.leadHinban_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.leadHinban_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.leadHinban_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNoch
        '
        Me.txtNoch.AcceptsReturn = True
        Me.txtNoch.BackColor = System.Drawing.SystemColors.Window
        Me.txtNoch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNoch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNoch.Location = New System.Drawing.Point(640, 0)
        Me.txtNoch.MaxLength = 0
        Me.txtNoch.Name = "txtNoch"
        Me.txtNoch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNoch.Size = New System.Drawing.Size(65, 19)
        Me.txtNoch.TabIndex = 57
        Me.txtNoch.Text = "Text1"
        Me.txtNoch.Visible = False
        '
        'txtHinban_1
        '
        Me.txtHinban_1.AcceptsReturn = True
        Me.txtHinban_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtHinban_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHinban_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHinban_1.Location = New System.Drawing.Point(504, 0)
        Me.txtHinban_1.MaxLength = 0
        Me.txtHinban_1.Name = "txtHinban_1"
        Me.txtHinban_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHinban_1.Size = New System.Drawing.Size(129, 19)
        Me.txtHinban_1.TabIndex = 56
        Me.txtHinban_1.Text = "Text1"
        Me.txtHinban_1.Visible = False
        '
        'txtHinban_0
        '
        Me.txtHinban_0.AcceptsReturn = True
        Me.txtHinban_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtHinban_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHinban_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHinban_0.Location = New System.Drawing.Point(416, 0)
        Me.txtHinban_0.MaxLength = 0
        Me.txtHinban_0.Name = "txtHinban_0"
        Me.txtHinban_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHinban_0.Size = New System.Drawing.Size(129, 19)
        Me.txtHinban_0.TabIndex = 55
        Me.txtHinban_0.Text = "Text1"
        Me.txtHinban_0.Visible = False
        '
        'fraStatic
        '
        Me.fraStatic.BackColor = System.Drawing.Color.Transparent
        Me.fraStatic.Controls.Add(Me.lblHinbanL)
        Me.fraStatic.Controls.Add(Me.lstKikiFlg_N_All)
        Me.fraStatic.Controls.Add(Me.lstSW_ONOFF)
        Me.fraStatic.Controls.Add(Me.gboxAmi)
        Me.fraStatic.Controls.Add(Me.lblAmi)
        Me.fraStatic.Controls.Add(Me.gboxGarari)
        Me.fraStatic.Controls.Add(Me.lblGarari)
        Me.fraStatic.Controls.Add(Me.cboZaisitu)
        Me.fraStatic.Controls.Add(Me.chkKikiListPes)
        Me.fraStatic.Controls.Add(Me.cboFYVB)
        Me.fraStatic.Controls.Add(Me.lblFYVB)
        Me.fraStatic.Controls.Add(Me.fraKiki)
        Me.fraStatic.Controls.Add(Me.cmdDuctExten)
        Me.fraStatic.Controls.Add(Me.cmdDuctSyu)
        Me.fraStatic.Controls.Add(Me.Panel1)
        Me.fraStatic.Controls.Add(Me.lblCRType)
        Me.fraStatic.Controls.Add(Me.cmdColor)
        Me.fraStatic.Controls.Add(Me.lblLVMainPN)
        Me.fraStatic.Controls.Add(Me.lblCRName)
        Me.fraStatic.Controls.Add(Me.lblHinbanPN)
        Me.fraStatic.Controls.Add(Me.Label1)
        Me.fraStatic.Controls.Add(Me.lblStatic_23)
        Me.fraStatic.Controls.Add(Me.cboUse)
        Me.fraStatic.Controls.Add(Me.lblUse)
        Me.fraStatic.Controls.Add(Me.gboxFD)
        Me.fraStatic.Controls.Add(Me.cmdDuctDel)
        Me.fraStatic.Controls.Add(Me.dgView)
        Me.fraStatic.Controls.Add(Me.lblDuct)
        Me.fraStatic.Controls.Add(Me.cmdDuctCalc)
        Me.fraStatic.Controls.Add(Me.chkHinsyu)
        Me.fraStatic.Controls.Add(Me.chkFree)
        Me.fraStatic.Controls.Add(Me.cmdSentei)
        Me.fraStatic.Controls.Add(Me.chkWire)
        Me.fraStatic.Controls.Add(Me.cmdQhiBu)
        Me.fraStatic.Controls.Add(Me.lblStatic_11)
        Me.fraStatic.Controls.Add(Me.cboShape)
        Me.fraStatic.Controls.Add(Me.lblStatic_7)
        Me.fraStatic.Controls.Add(Me.cboLH)
        Me.fraStatic.Controls.Add(Me.lblStatic_3)
        Me.fraStatic.Controls.Add(Me.cboColor)
        Me.fraStatic.Controls.Add(Me.lblStatic_9)
        Me.fraStatic.Controls.Add(Me.Panel4)
        Me.fraStatic.Controls.Add(Me.Panel3)
        Me.fraStatic.Controls.Add(Me.Panel2)
        Me.fraStatic.Controls.Add(Me.cboRoomType)
        Me.fraStatic.Controls.Add(Me.lblStatic_2)
        Me.fraStatic.Controls.Add(Me.cboKikiSyu)
        Me.fraStatic.Controls.Add(Me.lblStatic_0)
        Me.fraStatic.Controls.Add(Me.cmdLouver)
        Me.fraStatic.Controls.Add(Me.cmdHontai_2)
        Me.fraStatic.Controls.Add(Me.cmdHontai_1)
        Me.fraStatic.Controls.Add(Me.cmdHontai_0)
        Me.fraStatic.Controls.Add(Me.lblStatic_13)
        Me.fraStatic.Controls.Add(Me.chkSw)
        Me.fraStatic.Controls.Add(Me.cboSw)
        Me.fraStatic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraStatic.Location = New System.Drawing.Point(7, 24)
        Me.fraStatic.Name = "fraStatic"
        Me.fraStatic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraStatic.Size = New System.Drawing.Size(780, 578)
        Me.fraStatic.TabIndex = 6
        Me.fraStatic.TabStop = False
        '
        'lblHinbanL
        '
        Me.lblHinbanL.AutoSize = True
        Me.lblHinbanL.Location = New System.Drawing.Point(258, 136)
        Me.lblHinbanL.Name = "lblHinbanL"
        Me.lblHinbanL.Size = New System.Drawing.Size(38, 12)
        Me.lblHinbanL.TabIndex = 119
        Me.lblHinbanL.Text = "Label1"
        Me.lblHinbanL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHinbanL.Visible = False
        '
        'lstKikiFlg_N_All
        '
        Me.lstKikiFlg_N_All.FormattingEnabled = True
        Me.lstKikiFlg_N_All.ItemHeight = 12
        Me.lstKikiFlg_N_All.Location = New System.Drawing.Point(759, -7)
        Me.lstKikiFlg_N_All.Name = "lstKikiFlg_N_All"
        Me.lstKikiFlg_N_All.Size = New System.Drawing.Size(21, 16)
        Me.lstKikiFlg_N_All.TabIndex = 64
        Me.lstKikiFlg_N_All.Visible = False
        '
        'lstSW_ONOFF
        '
        Me.lstSW_ONOFF.FormattingEnabled = True
        Me.lstSW_ONOFF.ItemHeight = 12
        Me.lstSW_ONOFF.Location = New System.Drawing.Point(741, 34)
        Me.lstSW_ONOFF.Name = "lstSW_ONOFF"
        Me.lstSW_ONOFF.Size = New System.Drawing.Size(21, 16)
        Me.lstSW_ONOFF.TabIndex = 64
        Me.lstSW_ONOFF.Visible = False
        '
        'gboxAmi
        '
        Me.gboxAmi.Controls.Add(Me.optAmi_1)
        Me.gboxAmi.Controls.Add(Me.optAmi_0)
        Me.gboxAmi.Location = New System.Drawing.Point(200, 327)
        Me.gboxAmi.Name = "gboxAmi"
        Me.gboxAmi.Size = New System.Drawing.Size(140, 24)
        Me.gboxAmi.TabIndex = 76
        Me.gboxAmi.TabStop = False
        '
        'optAmi_1
        '
        Me.optAmi_1.AutoSize = True
        Me.optAmi_1.Location = New System.Drawing.Point(70, 7)
        Me.optAmi_1.Name = "optAmi_1"
        Me.optAmi_1.Size = New System.Drawing.Size(41, 16)
        Me.optAmi_1.TabIndex = 1
        Me.optAmi_1.TabStop = True
        Me.optAmi_1.Text = "あり"
        Me.optAmi_1.UseVisualStyleBackColor = True
        '
        'optAmi_0
        '
        Me.optAmi_0.AutoSize = True
        Me.optAmi_0.Location = New System.Drawing.Point(10, 7)
        Me.optAmi_0.Name = "optAmi_0"
        Me.optAmi_0.Size = New System.Drawing.Size(42, 16)
        Me.optAmi_0.TabIndex = 0
        Me.optAmi_0.TabStop = True
        Me.optAmi_0.Text = "なし"
        Me.optAmi_0.UseVisualStyleBackColor = True
        '
        'lblAmi
        '
        Me.lblAmi.AutoSize = True
        Me.lblAmi.BackColor = System.Drawing.Color.Transparent
        Me.lblAmi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAmi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAmi.Location = New System.Drawing.Point(160, 336)
        Me.lblAmi.Name = "lblAmi"
        Me.lblAmi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAmi.Size = New System.Drawing.Size(47, 12)
        Me.lblAmi.TabIndex = 118
        Me.lblAmi.Text = "防虫網："
        '
        'gboxGarari
        '
        Me.gboxGarari.Controls.Add(Me.optGarari_1)
        Me.gboxGarari.Controls.Add(Me.optGarari_0)
        Me.gboxGarari.Location = New System.Drawing.Point(200, 304)
        Me.gboxGarari.Name = "gboxGarari"
        Me.gboxGarari.Size = New System.Drawing.Size(140, 24)
        Me.gboxGarari.TabIndex = 75
        Me.gboxGarari.TabStop = False
        '
        'optGarari_1
        '
        Me.optGarari_1.AutoSize = True
        Me.optGarari_1.Location = New System.Drawing.Point(70, 7)
        Me.optGarari_1.Name = "optGarari_1"
        Me.optGarari_1.Size = New System.Drawing.Size(41, 16)
        Me.optGarari_1.TabIndex = 1
        Me.optGarari_1.TabStop = True
        Me.optGarari_1.Text = "あり"
        Me.optGarari_1.UseVisualStyleBackColor = True
        '
        'optGarari_0
        '
        Me.optGarari_0.AutoSize = True
        Me.optGarari_0.Location = New System.Drawing.Point(10, 7)
        Me.optGarari_0.Name = "optGarari_0"
        Me.optGarari_0.Size = New System.Drawing.Size(42, 16)
        Me.optGarari_0.TabIndex = 0
        Me.optGarari_0.TabStop = True
        Me.optGarari_0.Text = "なし"
        Me.optGarari_0.UseVisualStyleBackColor = True
        '
        'lblGarari
        '
        Me.lblGarari.AutoSize = True
        Me.lblGarari.BackColor = System.Drawing.Color.Transparent
        Me.lblGarari.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGarari.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGarari.Location = New System.Drawing.Point(160, 313)
        Me.lblGarari.Name = "lblGarari"
        Me.lblGarari.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGarari.Size = New System.Drawing.Size(36, 12)
        Me.lblGarari.TabIndex = 116
        Me.lblGarari.Text = "ガラリ："
        '
        'cboZaisitu
        '
        Me.cboZaisitu.BackColor = System.Drawing.SystemColors.Window
        Me.cboZaisitu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboZaisitu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZaisitu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboZaisitu.Location = New System.Drawing.Point(200, 236)
        Me.cboZaisitu.Name = "cboZaisitu"
        Me.cboZaisitu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboZaisitu.Size = New System.Drawing.Size(140, 20)
        Me.cboZaisitu.TabIndex = 114
        '
        'chkKikiListPes
        '
        Me.chkKikiListPes.AutoSize = True
        Me.chkKikiListPes.BackColor = System.Drawing.Color.Transparent
        Me.chkKikiListPes.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkKikiListPes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKikiListPes.Location = New System.Drawing.Point(545, 38)
        Me.chkKikiListPes.Name = "chkKikiListPes"
        Me.chkKikiListPes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkKikiListPes.Size = New System.Drawing.Size(124, 16)
        Me.chkKikiListPes.TabIndex = 113
        Me.chkKikiListPes.Text = "PES標準リストに戻す"
        Me.chkKikiListPes.UseVisualStyleBackColor = False
        Me.chkKikiListPes.Visible = False
        '
        'cboFYVB
        '
        Me.cboFYVB.BackColor = System.Drawing.SystemColors.Window
        Me.cboFYVB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFYVB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFYVB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFYVB.Location = New System.Drawing.Point(200, 354)
        Me.cboFYVB.Name = "cboFYVB"
        Me.cboFYVB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFYVB.Size = New System.Drawing.Size(140, 20)
        Me.cboFYVB.TabIndex = 77
        '
        'lblFYVB
        '
        Me.lblFYVB.AutoSize = True
        Me.lblFYVB.BackColor = System.Drawing.Color.Transparent
        Me.lblFYVB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFYVB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFYVB.Location = New System.Drawing.Point(160, 357)
        Me.lblFYVB.Name = "lblFYVB"
        Me.lblFYVB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFYVB.Size = New System.Drawing.Size(35, 12)
        Me.lblFYVB.TabIndex = 112
        Me.lblFYVB.Text = "品番："
        '
        'fraKiki
        '
        Me.fraKiki.BackColor = System.Drawing.Color.Transparent
        Me.fraKiki.BackgroundImage = My.Resources.Resources.BackBaigeLight
        Me.fraKiki.Controls.Add(Me.chkSeisanFlg2)
        Me.fraKiki.Controls.Add(Me.chkSeisanFlg)
        Me.fraKiki.Controls.Add(Me.chkKikiListPesHood)
        Me.fraKiki.Controls.Add(Me.cmdSelect_1)
        Me.fraKiki.Controls.Add(Me.flexKiki)
        Me.fraKiki.Controls.Add(Me.flexHinbanDummy)
        Me.fraKiki.Controls.Add(Me.cmdSelect_0)
        Me.fraKiki.Controls.Add(Me.leadKiki)
        Me.fraKiki.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraKiki.Location = New System.Drawing.Point(291, 385)
        Me.fraKiki.Name = "fraKiki"
        Me.fraKiki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraKiki.Size = New System.Drawing.Size(780, 212)
        Me.fraKiki.TabIndex = 46
        Me.fraKiki.TabStop = False
        Me.fraKiki.Visible = False
        '
        'chkSeisanFlg2
        '
        Me.chkSeisanFlg2.AutoSize = True
        Me.chkSeisanFlg2.BackColor = System.Drawing.Color.Transparent
        Me.chkSeisanFlg2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSeisanFlg2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSeisanFlg2.Location = New System.Drawing.Point(291, 169)
        Me.chkSeisanFlg2.Name = "chkSeisanFlg2"
        Me.chkSeisanFlg2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSeisanFlg2.Size = New System.Drawing.Size(148, 16)
        Me.chkSeisanFlg2.TabIndex = 377
        Me.chkSeisanFlg2.TabStop = False
        Me.chkSeisanFlg2.Text = "生産終了予定を除外する"
        Me.chkSeisanFlg2.UseVisualStyleBackColor = False
        '
        'chkSeisanFlg
        '
        Me.chkSeisanFlg.AutoSize = True
        Me.chkSeisanFlg.BackColor = System.Drawing.Color.Transparent
        Me.chkSeisanFlg.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSeisanFlg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSeisanFlg.Location = New System.Drawing.Point(122, 169)
        Me.chkSeisanFlg.Name = "chkSeisanFlg"
        Me.chkSeisanFlg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSeisanFlg.Size = New System.Drawing.Size(136, 16)
        Me.chkSeisanFlg.TabIndex = 376
        Me.chkSeisanFlg.TabStop = False
        Me.chkSeisanFlg.Text = "生産終了品を除外する"
        Me.chkSeisanFlg.UseVisualStyleBackColor = False
        '
        'chkKikiListPesHood
        '
        Me.chkKikiListPesHood.AutoSize = True
        Me.chkKikiListPesHood.BackColor = System.Drawing.Color.Transparent
        Me.chkKikiListPesHood.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkKikiListPesHood.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKikiListPesHood.Location = New System.Drawing.Point(480, 169)
        Me.chkKikiListPesHood.Name = "chkKikiListPesHood"
        Me.chkKikiListPesHood.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkKikiListPesHood.Size = New System.Drawing.Size(124, 16)
        Me.chkKikiListPesHood.TabIndex = 114
        Me.chkKikiListPesHood.Text = "PES標準リストに戻す"
        Me.chkKikiListPesHood.UseVisualStyleBackColor = False
        Me.chkKikiListPesHood.Visible = False
        '
        'cmdSelect_1
        '
        Me.cmdSelect_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdSelect_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelect_1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSelect_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelect_1.Location = New System.Drawing.Point(700, 134)
        Me.cmdSelect_1.Name = "cmdSelect_1"
        Me.cmdSelect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelect_1.Size = New System.Drawing.Size(67, 28)
        Me.cmdSelect_1.TabIndex = 53
        Me.cmdSelect_1.Text = "戻る"
        Me.cmdSelect_1.UseVisualStyleBackColor = False
        '
        'flexKiki
        '
        Me.flexKiki.ColumnInfo = resources.GetString("flexKiki.ColumnInfo")
        Me.flexKiki.Location = New System.Drawing.Point(6, 19)
        Me.flexKiki.Name = "flexKiki"
        Me.flexKiki.Rows.Count = 2
        Me.flexKiki.Rows.DefaultSize = 16
        Me.flexKiki.Size = New System.Drawing.Size(610, 143)
        Me.flexKiki.TabIndex = 52
        '
        'flexHinbanDummy
        '
        Me.flexHinbanDummy.ColumnInfo = "2,1,0,0,0,80,Columns:"
        Me.flexHinbanDummy.Location = New System.Drawing.Point(149, 168)
        Me.flexHinbanDummy.Name = "flexHinbanDummy"
        Me.flexHinbanDummy.Rows.Count = 2
        Me.flexHinbanDummy.Rows.DefaultSize = 16
        Me.flexHinbanDummy.Size = New System.Drawing.Size(147, 65)
        Me.flexHinbanDummy.TabIndex = 51
        Me.flexHinbanDummy.Visible = False
        '
        'cmdSelect_0
        '
        Me.cmdSelect_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdSelect_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelect_0.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSelect_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelect_0.Location = New System.Drawing.Point(623, 134)
        Me.cmdSelect_0.Name = "cmdSelect_0"
        Me.cmdSelect_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelect_0.Size = New System.Drawing.Size(67, 28)
        Me.cmdSelect_0.TabIndex = 47
        Me.cmdSelect_0.Text = "選択"
        Me.cmdSelect_0.UseVisualStyleBackColor = False
        '
        'leadKiki
        '
        Me.leadKiki.Location = New System.Drawing.Point(630, 19)
        Me.leadKiki.Name = "leadKiki"
        Me.leadKiki.OcxState = CType(resources.GetObject("leadKiki.OcxState"), System.Windows.Forms.AxHost.State)
        Me.leadKiki.TabIndex = 49
        '
        'cmdDuctExten
        '
        Me.cmdDuctExten.AutoSize = True
        Me.cmdDuctExten.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdDuctExten.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDuctExten.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDuctExten.Location = New System.Drawing.Point(356, 3)
        Me.cmdDuctExten.Name = "cmdDuctExten"
        Me.cmdDuctExten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDuctExten.Size = New System.Drawing.Size(98, 25)
        Me.cmdDuctExten.TabIndex = 110
        Me.cmdDuctExten.Text = "ダクト延長設定"
        Me.cmdDuctExten.UseVisualStyleBackColor = False
        Me.cmdDuctExten.Visible = False
        '
        'cmdDuctSyu
        '
        Me.cmdDuctSyu.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdDuctSyu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDuctSyu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDuctSyu.Location = New System.Drawing.Point(260, 10)
        Me.cmdDuctSyu.Name = "cmdDuctSyu"
        Me.cmdDuctSyu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDuctSyu.Size = New System.Drawing.Size(98, 25)
        Me.cmdDuctSyu.TabIndex = 109
        Me.cmdDuctSyu.Text = "ダクト種類変更"
        Me.cmdDuctSyu.UseVisualStyleBackColor = False
        Me.cmdDuctSyu.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.lblDuctNotchType)
        Me.Panel1.Controls.Add(Me.lblDuctSelectNotch)
        Me.Panel1.Controls.Add(Me.lblHantei)
        Me.Panel1.Controls.Add(Me.lblNeed3)
        Me.Panel1.Controls.Add(Me.lblNT2)
        Me.Panel1.Controls.Add(Me.lblNQ2)
        Me.Panel1.Controls.Add(Me.lblNeed2)
        Me.Panel1.Controls.Add(Me.lblNT1)
        Me.Panel1.Controls.Add(Me.lblNQ1)
        Me.Panel1.Controls.Add(Me.lblDummy)
        Me.Panel1.Controls.Add(Me.cmdApply)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.flexHinban)
        Me.Panel1.Controls.Add(Me.lblDaisu)
        Me.Panel1.Controls.Add(Me.txtMax)
        Me.Panel1.Controls.Add(Me.NumDai)
        Me.Panel1.Controls.Add(Me.lblNeed)
        Me.Panel1.Controls.Add(Me.lblNT0)
        Me.Panel1.Controls.Add(Me.lblNQ0)
        Me.Panel1.Controls.Add(Me.lblStatic_12)
        Me.Panel1.Controls.Add(Me.lblStatic_15)
        Me.Panel1.Controls.Add(Me.lblStatic_22)
        Me.Panel1.Controls.Add(Me.lblStatic_21)
        Me.Panel1.Controls.Add(Me.lblStatic_20)
        Me.Panel1.Controls.Add(Me.lblStatic_19)
        Me.Panel1.Controls.Add(Me.lblQIn)
        Me.Panel1.Controls.Add(Me.lblStatic_17)
        Me.Panel1.Controls.Add(Me.lblQ)
        Me.Panel1.Controls.Add(Me.lblQOut)
        Me.Panel1.Controls.Add(Me.lblStatic_14)
        Me.Panel1.Location = New System.Drawing.Point(362, 200)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(413, 373)
        Me.Panel1.TabIndex = 81
        '
        'lblDuctNotchType
        '
        Me.lblDuctNotchType.AutoSize = True
        Me.lblDuctNotchType.Location = New System.Drawing.Point(312, 61)
        Me.lblDuctNotchType.Name = "lblDuctNotchType"
        Me.lblDuctNotchType.Size = New System.Drawing.Size(38, 12)
        Me.lblDuctNotchType.TabIndex = 336
        Me.lblDuctNotchType.Text = "Label2"
        Me.lblDuctNotchType.Visible = False
        '
        'lblDuctSelectNotch
        '
        Me.lblDuctSelectNotch.AutoSize = True
        Me.lblDuctSelectNotch.Location = New System.Drawing.Point(310, 48)
        Me.lblDuctSelectNotch.Name = "lblDuctSelectNotch"
        Me.lblDuctSelectNotch.Size = New System.Drawing.Size(38, 12)
        Me.lblDuctSelectNotch.TabIndex = 335
        Me.lblDuctSelectNotch.Text = "Label2"
        Me.lblDuctSelectNotch.Visible = False
        '
        'lblHantei
        '
        Me.lblHantei.AutoSize = True
        Me.lblHantei.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei.ForeColor = System.Drawing.Color.Blue
        Me.lblHantei.Location = New System.Drawing.Point(277, 219)
        Me.lblHantei.Name = "lblHantei"
        Me.lblHantei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei.Size = New System.Drawing.Size(40, 16)
        Me.lblHantei.TabIndex = 334
        Me.lblHantei.Text = "不足"
        '
        'lblNeed3
        '
        Me.lblNeed3.AutoSize = True
        Me.lblNeed3.BackColor = System.Drawing.Color.Transparent
        Me.lblNeed3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNeed3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNeed3.ForeColor = System.Drawing.Color.Blue
        Me.lblNeed3.Location = New System.Drawing.Point(180, 219)
        Me.lblNeed3.Name = "lblNeed3"
        Me.lblNeed3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNeed3.Size = New System.Drawing.Size(51, 16)
        Me.lblNeed3.TabIndex = 333
        Me.lblNeed3.Text = "123.00"
        '
        'lblNT2
        '
        Me.lblNT2.AutoSize = True
        Me.lblNT2.BackColor = System.Drawing.Color.Transparent
        Me.lblNT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNT2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNT2.ForeColor = System.Drawing.Color.Blue
        Me.lblNT2.Location = New System.Drawing.Point(231, 219)
        Me.lblNT2.Name = "lblNT2"
        Me.lblNT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNT2.Size = New System.Drawing.Size(44, 16)
        Me.lblNT2.TabIndex = 332
        Me.lblNT2.Text = "m3/h"
        '
        'lblNQ2
        '
        Me.lblNQ2.BackColor = System.Drawing.Color.Transparent
        Me.lblNQ2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNQ2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNQ2.ForeColor = System.Drawing.Color.Blue
        Me.lblNQ2.Location = New System.Drawing.Point(5, 219)
        Me.lblNQ2.Name = "lblNQ2"
        Me.lblNQ2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNQ2.Size = New System.Drawing.Size(175, 16)
        Me.lblNQ2.TabIndex = 331
        Me.lblNQ2.Text = "換気風量 ①-②："
        Me.lblNQ2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNeed2
        '
        Me.lblNeed2.AutoSize = True
        Me.lblNeed2.BackColor = System.Drawing.Color.Transparent
        Me.lblNeed2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNeed2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNeed2.ForeColor = System.Drawing.Color.Blue
        Me.lblNeed2.Location = New System.Drawing.Point(180, 193)
        Me.lblNeed2.Name = "lblNeed2"
        Me.lblNeed2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNeed2.Size = New System.Drawing.Size(51, 16)
        Me.lblNeed2.TabIndex = 330
        Me.lblNeed2.Text = "123.00"
        '
        'lblNT1
        '
        Me.lblNT1.AutoSize = True
        Me.lblNT1.BackColor = System.Drawing.Color.Transparent
        Me.lblNT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNT1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNT1.ForeColor = System.Drawing.Color.Blue
        Me.lblNT1.Location = New System.Drawing.Point(231, 193)
        Me.lblNT1.Name = "lblNT1"
        Me.lblNT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNT1.Size = New System.Drawing.Size(44, 16)
        Me.lblNT1.TabIndex = 329
        Me.lblNT1.Text = "m3/h"
        '
        'lblNQ1
        '
        Me.lblNQ1.BackColor = System.Drawing.Color.Transparent
        Me.lblNQ1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNQ1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNQ1.ForeColor = System.Drawing.Color.Blue
        Me.lblNQ1.Location = New System.Drawing.Point(5, 193)
        Me.lblNQ1.Name = "lblNQ1"
        Me.lblNQ1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNQ1.Size = New System.Drawing.Size(175, 16)
        Me.lblNQ1.TabIndex = 328
        Me.lblNQ1.Text = "設定済み換気風量②："
        Me.lblNQ1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDummy
        '
        Me.lblDummy.AutoSize = True
        Me.lblDummy.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDummy.Location = New System.Drawing.Point(463, 11)
        Me.lblDummy.Name = "lblDummy"
        Me.lblDummy.Size = New System.Drawing.Size(15, 13)
        Me.lblDummy.TabIndex = 327
        Me.lblDummy.Text = "A"
        Me.lblDummy.Visible = False
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(319, 168)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(81, 25)
        Me.cmdApply.TabIndex = 82
        Me.cmdApply.Text = "適用(&A)"
        Me.cmdApply.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(319, 215)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 83
        Me.cmdCancel.Text = "ｷｬﾝｾﾙ"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'flexHinban
        '
        Me.flexHinban.ColumnInfo = "2,0,0,0,0,80,Columns:"
        Me.flexHinban.Location = New System.Drawing.Point(3, 254)
        Me.flexHinban.Name = "flexHinban"
        Me.flexHinban.Rows.Count = 2
        Me.flexHinban.Rows.DefaultSize = 16
        Me.flexHinban.Size = New System.Drawing.Size(408, 113)
        Me.flexHinban.TabIndex = 94
        '
        'lblDaisu
        '
        Me.lblDaisu.AutoSize = True
        Me.lblDaisu.Location = New System.Drawing.Point(282, 125)
        Me.lblDaisu.Name = "lblDaisu"
        Me.lblDaisu.Size = New System.Drawing.Size(38, 12)
        Me.lblDaisu.TabIndex = 93
        Me.lblDaisu.Text = "Label3"
        Me.lblDaisu.Visible = False
        '
        'txtMax
        '
        Me.txtMax.Location = New System.Drawing.Point(278, 80)
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Size = New System.Drawing.Size(40, 19)
        Me.txtMax.TabIndex = 92
        Me.txtMax.Visible = False
        '
        'NumDai
        '
        Me.NumDai.Location = New System.Drawing.Point(165, 20)
        Me.NumDai.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.NumDai.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumDai.Name = "NumDai"
        Me.NumDai.Size = New System.Drawing.Size(34, 19)
        Me.NumDai.TabIndex = 82
        Me.NumDai.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblNeed
        '
        Me.lblNeed.AutoSize = True
        Me.lblNeed.BackColor = System.Drawing.Color.Transparent
        Me.lblNeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNeed.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNeed.ForeColor = System.Drawing.Color.Blue
        Me.lblNeed.Location = New System.Drawing.Point(180, 170)
        Me.lblNeed.Name = "lblNeed"
        Me.lblNeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNeed.Size = New System.Drawing.Size(51, 16)
        Me.lblNeed.TabIndex = 90
        Me.lblNeed.Text = "123.00"
        Me.lblNeed.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNT0
        '
        Me.lblNT0.AutoSize = True
        Me.lblNT0.BackColor = System.Drawing.Color.Transparent
        Me.lblNT0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNT0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNT0.ForeColor = System.Drawing.Color.Blue
        Me.lblNT0.Location = New System.Drawing.Point(231, 170)
        Me.lblNT0.Name = "lblNT0"
        Me.lblNT0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNT0.Size = New System.Drawing.Size(44, 16)
        Me.lblNT0.TabIndex = 89
        Me.lblNT0.Text = "m3/h"
        '
        'lblNQ0
        '
        Me.lblNQ0.BackColor = System.Drawing.Color.Transparent
        Me.lblNQ0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNQ0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNQ0.ForeColor = System.Drawing.Color.Blue
        Me.lblNQ0.Location = New System.Drawing.Point(5, 170)
        Me.lblNQ0.Name = "lblNQ0"
        Me.lblNQ0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNQ0.Size = New System.Drawing.Size(175, 16)
        Me.lblNQ0.TabIndex = 88
        Me.lblNQ0.Text = "全体の必要換気風量①："
        Me.lblNQ0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatic_12
        '
        Me.lblStatic_12.AutoSize = True
        Me.lblStatic_12.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_12.Location = New System.Drawing.Point(203, 21)
        Me.lblStatic_12.Name = "lblStatic_12"
        Me.lblStatic_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_12.Size = New System.Drawing.Size(99, 12)
        Me.lblStatic_12.TabIndex = 87
        Me.lblStatic_12.Text = "最大ｾｯﾄ数：(1～7)"
        '
        'lblStatic_15
        '
        Me.lblStatic_15.AutoSize = True
        Me.lblStatic_15.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatic_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_15.Location = New System.Drawing.Point(93, 21)
        Me.lblStatic_15.Name = "lblStatic_15"
        Me.lblStatic_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_15.Size = New System.Drawing.Size(66, 13)
        Me.lblStatic_15.TabIndex = 66
        Me.lblStatic_15.Text = "設定台数："
        '
        'lblStatic_22
        '
        Me.lblStatic_22.AutoSize = True
        Me.lblStatic_22.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_22.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatic_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_22.Location = New System.Drawing.Point(211, 124)
        Me.lblStatic_22.Name = "lblStatic_22"
        Me.lblStatic_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_22.Size = New System.Drawing.Size(44, 16)
        Me.lblStatic_22.TabIndex = 51
        Me.lblStatic_22.Text = "m3/h"
        '
        'lblStatic_21
        '
        Me.lblStatic_21.AutoSize = True
        Me.lblStatic_21.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_21.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatic_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_21.Location = New System.Drawing.Point(211, 92)
        Me.lblStatic_21.Name = "lblStatic_21"
        Me.lblStatic_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_21.Size = New System.Drawing.Size(44, 16)
        Me.lblStatic_21.TabIndex = 50
        Me.lblStatic_21.Text = "m3/h"
        '
        'lblStatic_20
        '
        Me.lblStatic_20.AutoSize = True
        Me.lblStatic_20.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_20.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatic_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_20.Location = New System.Drawing.Point(211, 57)
        Me.lblStatic_20.Name = "lblStatic_20"
        Me.lblStatic_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_20.Size = New System.Drawing.Size(44, 16)
        Me.lblStatic_20.TabIndex = 49
        Me.lblStatic_20.Text = "m3/h"
        '
        'lblStatic_19
        '
        Me.lblStatic_19.AutoSize = True
        Me.lblStatic_19.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_19.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatic_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_19.Location = New System.Drawing.Point(36, 124)
        Me.lblStatic_19.Name = "lblStatic_19"
        Me.lblStatic_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_19.Size = New System.Drawing.Size(80, 16)
        Me.lblStatic_19.TabIndex = 48
        Me.lblStatic_19.Text = "給気風量："
        '
        'lblQIn
        '
        Me.lblQIn.BackColor = System.Drawing.Color.Transparent
        Me.lblQIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQIn.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblQIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQIn.Location = New System.Drawing.Point(136, 124)
        Me.lblQIn.Name = "lblQIn"
        Me.lblQIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQIn.Size = New System.Drawing.Size(80, 16)
        Me.lblQIn.TabIndex = 47
        Me.lblQIn.Text = "123.00"
        Me.lblQIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatic_17
        '
        Me.lblStatic_17.AutoSize = True
        Me.lblStatic_17.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_17.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatic_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_17.Location = New System.Drawing.Point(36, 92)
        Me.lblStatic_17.Name = "lblStatic_17"
        Me.lblStatic_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_17.Size = New System.Drawing.Size(96, 16)
        Me.lblStatic_17.TabIndex = 46
        Me.lblStatic_17.Text = "有効換気量："
        '
        'lblQ
        '
        Me.lblQ.BackColor = System.Drawing.Color.Transparent
        Me.lblQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQ.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQ.Location = New System.Drawing.Point(136, 92)
        Me.lblQ.Name = "lblQ"
        Me.lblQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQ.Size = New System.Drawing.Size(80, 16)
        Me.lblQ.TabIndex = 45
        Me.lblQ.Text = "123.00"
        Me.lblQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQOut
        '
        Me.lblQOut.BackColor = System.Drawing.Color.Transparent
        Me.lblQOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQOut.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblQOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQOut.Location = New System.Drawing.Point(136, 57)
        Me.lblQOut.Name = "lblQOut"
        Me.lblQOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQOut.Size = New System.Drawing.Size(80, 16)
        Me.lblQOut.TabIndex = 44
        Me.lblQOut.Text = "300000.00"
        Me.lblQOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatic_14
        '
        Me.lblStatic_14.AutoSize = True
        Me.lblStatic_14.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatic_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_14.Location = New System.Drawing.Point(36, 57)
        Me.lblStatic_14.Name = "lblStatic_14"
        Me.lblStatic_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_14.Size = New System.Drawing.Size(80, 16)
        Me.lblStatic_14.TabIndex = 43
        Me.lblStatic_14.Text = "排気風量："
        '
        'lblCRType
        '
        Me.lblCRType.AutoSize = True
        Me.lblCRType.Location = New System.Drawing.Point(282, 124)
        Me.lblCRType.Name = "lblCRType"
        Me.lblCRType.Size = New System.Drawing.Size(38, 12)
        Me.lblCRType.TabIndex = 108
        Me.lblCRType.Text = "Label2"
        Me.lblCRType.Visible = False
        '
        'cmdColor
        '
        Me.cmdColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdColor.Location = New System.Drawing.Point(160, 172)
        Me.cmdColor.Name = "cmdColor"
        Me.cmdColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdColor.Size = New System.Drawing.Size(98, 22)
        Me.cmdColor.TabIndex = 107
        Me.cmdColor.Text = "本体色変更"
        Me.cmdColor.UseVisualStyleBackColor = False
        Me.cmdColor.Visible = False
        '
        'lblLVMainPN
        '
        Me.lblLVMainPN.AutoSize = True
        Me.lblLVMainPN.Location = New System.Drawing.Point(229, 124)
        Me.lblLVMainPN.Name = "lblLVMainPN"
        Me.lblLVMainPN.Size = New System.Drawing.Size(38, 12)
        Me.lblLVMainPN.TabIndex = 106
        Me.lblLVMainPN.Text = "Label2"
        Me.lblLVMainPN.Visible = False
        '
        'lblCRName
        '
        Me.lblCRName.AutoSize = True
        Me.lblCRName.Location = New System.Drawing.Point(169, 126)
        Me.lblCRName.Name = "lblCRName"
        Me.lblCRName.Size = New System.Drawing.Size(38, 12)
        Me.lblCRName.TabIndex = 105
        Me.lblCRName.Text = "Label2"
        Me.lblCRName.Visible = False
        '
        'lblHinbanPN
        '
        Me.lblHinbanPN.AutoSize = True
        Me.lblHinbanPN.Location = New System.Drawing.Point(169, 114)
        Me.lblHinbanPN.Name = "lblHinbanPN"
        Me.lblHinbanPN.Size = New System.Drawing.Size(38, 12)
        Me.lblHinbanPN.TabIndex = 104
        Me.lblHinbanPN.Text = "Label2"
        Me.lblHinbanPN.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(159, 239)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "材質："
        '
        'lblStatic_23
        '
        Me.lblStatic_23.AutoSize = True
        Me.lblStatic_23.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_23.Location = New System.Drawing.Point(159, 219)
        Me.lblStatic_23.Name = "lblStatic_23"
        Me.lblStatic_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_23.Size = New System.Drawing.Size(28, 12)
        Me.lblStatic_23.TabIndex = 102
        Me.lblStatic_23.Text = "ＦＤ："
        '
        'cboUse
        '
        Me.cboUse.BackColor = System.Drawing.SystemColors.Window
        Me.cboUse.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboUse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUse.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboUse.Location = New System.Drawing.Point(200, 284)
        Me.cboUse.Name = "cboUse"
        Me.cboUse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboUse.Size = New System.Drawing.Size(140, 20)
        Me.cboUse.TabIndex = 74
        '
        'lblUse
        '
        Me.lblUse.AutoSize = True
        Me.lblUse.BackColor = System.Drawing.Color.Transparent
        Me.lblUse.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUse.Location = New System.Drawing.Point(160, 287)
        Me.lblUse.Name = "lblUse"
        Me.lblUse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUse.Size = New System.Drawing.Size(35, 12)
        Me.lblUse.TabIndex = 100
        Me.lblUse.Text = "用途："
        '
        'gboxFD
        '
        Me.gboxFD.Controls.Add(Me.optFD_1)
        Me.gboxFD.Controls.Add(Me.optFD_0)
        Me.gboxFD.Location = New System.Drawing.Point(200, 210)
        Me.gboxFD.Name = "gboxFD"
        Me.gboxFD.Size = New System.Drawing.Size(140, 24)
        Me.gboxFD.TabIndex = 71
        Me.gboxFD.TabStop = False
        '
        'optFD_1
        '
        Me.optFD_1.AutoSize = True
        Me.optFD_1.Location = New System.Drawing.Point(70, 7)
        Me.optFD_1.Name = "optFD_1"
        Me.optFD_1.Size = New System.Drawing.Size(41, 16)
        Me.optFD_1.TabIndex = 1
        Me.optFD_1.TabStop = True
        Me.optFD_1.Text = "あり"
        Me.optFD_1.UseVisualStyleBackColor = True
        '
        'optFD_0
        '
        Me.optFD_0.AutoSize = True
        Me.optFD_0.Location = New System.Drawing.Point(10, 7)
        Me.optFD_0.Name = "optFD_0"
        Me.optFD_0.Size = New System.Drawing.Size(42, 16)
        Me.optFD_0.TabIndex = 0
        Me.optFD_0.TabStop = True
        Me.optFD_0.Text = "なし"
        Me.optFD_0.UseVisualStyleBackColor = True
        '
        'cmdDuctDel
        '
        Me.cmdDuctDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdDuctDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDuctDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDuctDel.Location = New System.Drawing.Point(473, 113)
        Me.cmdDuctDel.Name = "cmdDuctDel"
        Me.cmdDuctDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDuctDel.Size = New System.Drawing.Size(98, 32)
        Me.cmdDuctDel.TabIndex = 95
        Me.cmdDuctDel.Text = "ダクト計算破棄"
        Me.cmdDuctDel.UseVisualStyleBackColor = False
        Me.cmdDuctDel.Visible = False
        '
        'dgView
        '
        Me.dgView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgView.Location = New System.Drawing.Point(521, 92)
        Me.dgView.Name = "dgView"
        Me.dgView.RowTemplate.Height = 21
        Me.dgView.Size = New System.Drawing.Size(169, 46)
        Me.dgView.TabIndex = 94
        Me.dgView.Visible = False
        '
        'lblDuct
        '
        Me.lblDuct.AutoSize = True
        Me.lblDuct.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDuct.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDuct.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDuct.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDuct.Location = New System.Drawing.Point(577, 121)
        Me.lblDuct.Name = "lblDuct"
        Me.lblDuct.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDuct.Size = New System.Drawing.Size(129, 15)
        Me.lblDuct.TabIndex = 92
        Me.lblDuct.Text = "ダクト情報設定あり"
        '
        'cmdDuctCalc
        '
        Me.cmdDuctCalc.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdDuctCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDuctCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDuctCalc.Location = New System.Drawing.Point(362, 113)
        Me.cmdDuctCalc.Name = "cmdDuctCalc"
        Me.cmdDuctCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDuctCalc.Size = New System.Drawing.Size(98, 32)
        Me.cmdDuctCalc.TabIndex = 91
        Me.cmdDuctCalc.Text = "ダクト計算開始"
        Me.cmdDuctCalc.UseVisualStyleBackColor = False
        '
        'chkHinsyu
        '
        Me.chkHinsyu.AutoSize = True
        Me.chkHinsyu.BackColor = System.Drawing.Color.Transparent
        Me.chkHinsyu.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHinsyu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHinsyu.Location = New System.Drawing.Point(596, 15)
        Me.chkHinsyu.Name = "chkHinsyu"
        Me.chkHinsyu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHinsyu.Size = New System.Drawing.Size(222, 16)
        Me.chkHinsyu.TabIndex = 88
        Me.chkHinsyu.Text = "機器種類用途による機種の設定を活かす"
        Me.chkHinsyu.UseVisualStyleBackColor = False
        Me.chkHinsyu.Visible = False
        '
        'chkFree
        '
        Me.chkFree.BackColor = System.Drawing.Color.Transparent
        Me.chkFree.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFree.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFree.Location = New System.Drawing.Point(596, 6)
        Me.chkFree.Name = "chkFree"
        Me.chkFree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFree.Size = New System.Drawing.Size(177, 17)
        Me.chkFree.TabIndex = 87
        Me.chkFree.Text = "必要換気量以下の機種も選定"
        Me.chkFree.UseVisualStyleBackColor = False
        Me.chkFree.Visible = False
        '
        'cmdSentei
        '
        Me.cmdSentei.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdSentei.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSentei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSentei.Location = New System.Drawing.Point(650, 26)
        Me.cmdSentei.Name = "cmdSentei"
        Me.cmdSentei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSentei.Size = New System.Drawing.Size(81, 25)
        Me.cmdSentei.TabIndex = 86
        Me.cmdSentei.Text = "選定開始"
        Me.cmdSentei.UseVisualStyleBackColor = False
        Me.cmdSentei.Visible = False
        '
        'chkWire
        '
        Me.chkWire.AutoSize = True
        Me.chkWire.BackColor = System.Drawing.Color.Transparent
        Me.chkWire.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWire.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWire.Location = New System.Drawing.Point(370, 97)
        Me.chkWire.Name = "chkWire"
        Me.chkWire.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWire.Size = New System.Drawing.Size(125, 16)
        Me.chkWire.TabIndex = 83
        Me.chkWire.Text = "浴室用ﾜｲﾔｰﾄﾞﾘﾓｺﾝ"
        Me.chkWire.UseVisualStyleBackColor = False
        Me.chkWire.Visible = False
        '
        'cmdQhiBu
        '
        Me.cmdQhiBu.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdQhiBu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQhiBu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQhiBu.Location = New System.Drawing.Point(370, 64)
        Me.cmdQhiBu.Name = "cmdQhiBu"
        Me.cmdQhiBu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQhiBu.Size = New System.Drawing.Size(170, 25)
        Me.cmdQhiBu.TabIndex = 82
        Me.cmdQhiBu.Text = "部材選定(ｴﾙﾎﾞ、延長ﾊﾟｲﾌﾟ)"
        Me.cmdQhiBu.UseVisualStyleBackColor = False
        Me.cmdQhiBu.Visible = False
        '
        'lblStatic_11
        '
        Me.lblStatic_11.AutoSize = True
        Me.lblStatic_11.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_11.Location = New System.Drawing.Point(160, 480)
        Me.lblStatic_11.Name = "lblStatic_11"
        Me.lblStatic_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_11.Size = New System.Drawing.Size(63, 12)
        Me.lblStatic_11.TabIndex = 80
        Me.lblStatic_11.Text = "ｽｲｯﾁ有無："
        Me.lblStatic_11.Visible = False
        '
        'cboShape
        '
        Me.cboShape.BackColor = System.Drawing.SystemColors.Window
        Me.cboShape.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboShape.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShape.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboShape.Location = New System.Drawing.Point(200, 260)
        Me.cboShape.Name = "cboShape"
        Me.cboShape.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboShape.Size = New System.Drawing.Size(140, 20)
        Me.cboShape.TabIndex = 73
        '
        'lblStatic_7
        '
        Me.lblStatic_7.AutoSize = True
        Me.lblStatic_7.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_7.Location = New System.Drawing.Point(160, 263)
        Me.lblStatic_7.Name = "lblStatic_7"
        Me.lblStatic_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_7.Size = New System.Drawing.Size(35, 12)
        Me.lblStatic_7.TabIndex = 79
        Me.lblStatic_7.Text = "形状："
        '
        'cboLH
        '
        Me.cboLH.BackColor = System.Drawing.SystemColors.Window
        Me.cboLH.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLH.Location = New System.Drawing.Point(640, 87)
        Me.cboLH.Name = "cboLH"
        Me.cboLH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLH.Size = New System.Drawing.Size(113, 20)
        Me.cboLH.TabIndex = 77
        Me.cboLH.Visible = False
        '
        'lblStatic_3
        '
        Me.lblStatic_3.AutoSize = True
        Me.lblStatic_3.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_3.Location = New System.Drawing.Point(640, 68)
        Me.lblStatic_3.Name = "lblStatic_3"
        Me.lblStatic_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_3.Size = New System.Drawing.Size(95, 12)
        Me.lblStatic_3.TabIndex = 76
        Me.lblStatic_3.Text = "風量（強弱）切替："
        Me.lblStatic_3.Visible = False
        '
        'cboColor
        '
        Me.cboColor.BackColor = System.Drawing.SystemColors.Window
        Me.cboColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboColor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboColor.Location = New System.Drawing.Point(236, 95)
        Me.cboColor.Name = "cboColor"
        Me.cboColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboColor.Size = New System.Drawing.Size(113, 20)
        Me.cboColor.TabIndex = 69
        '
        'lblStatic_9
        '
        Me.lblStatic_9.AutoSize = True
        Me.lblStatic_9.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_9.Location = New System.Drawing.Point(160, 98)
        Me.lblStatic_9.Name = "lblStatic_9"
        Me.lblStatic_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_9.Size = New System.Drawing.Size(71, 12)
        Me.lblStatic_9.TabIndex = 74
        Me.lblStatic_9.Text = "本体色指定："
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.leadHinban_2)
        Me.Panel4.Controls.Add(Me.lblHinban_2)
        Me.Panel4.Controls.Add(Me.lblStatic_6)
        Me.Panel4.Location = New System.Drawing.Point(10, 417)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(138, 136)
        Me.Panel4.TabIndex = 72
        '
        'leadHinban_2
        '
        Me.leadHinban_2.Location = New System.Drawing.Point(4, 20)
        Me.leadHinban_2.Name = "leadHinban_2"
        Me.leadHinban_2.OcxState = CType(resources.GetObject("leadHinban_2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.leadHinban_2.TabIndex = 18
        '
        'lblHinban_2
        '
        Me.lblHinban_2.BackColor = System.Drawing.Color.LightBlue
        Me.lblHinban_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHinban_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHinban_2.Location = New System.Drawing.Point(4, 117)
        Me.lblHinban_2.Name = "lblHinban_2"
        Me.lblHinban_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_2.Size = New System.Drawing.Size(128, 16)
        Me.lblHinban_2.TabIndex = 20
        Me.lblHinban_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblStatic_6
        '
        Me.lblStatic_6.BackColor = System.Drawing.Color.LightBlue
        Me.lblStatic_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatic_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_6.Location = New System.Drawing.Point(4, 4)
        Me.lblStatic_6.Name = "lblStatic_6"
        Me.lblStatic_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_6.Size = New System.Drawing.Size(128, 16)
        Me.lblStatic_6.TabIndex = 19
        Me.lblStatic_6.Text = "ス イ ッ チ"
        Me.lblStatic_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.leadHinban_1)
        Me.Panel3.Controls.Add(Me.lblHinban_1)
        Me.Panel3.Controls.Add(Me.lblStatic_5)
        Me.Panel3.Location = New System.Drawing.Point(10, 233)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(138, 136)
        Me.Panel3.TabIndex = 71
        '
        'leadHinban_1
        '
        Me.leadHinban_1.Location = New System.Drawing.Point(4, 20)
        Me.leadHinban_1.Name = "leadHinban_1"
        Me.leadHinban_1.OcxState = CType(resources.GetObject("leadHinban_1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.leadHinban_1.TabIndex = 17
        '
        'lblHinban_1
        '
        Me.lblHinban_1.BackColor = System.Drawing.Color.LightBlue
        Me.lblHinban_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHinban_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHinban_1.Location = New System.Drawing.Point(4, 117)
        Me.lblHinban_1.Name = "lblHinban_1"
        Me.lblHinban_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_1.Size = New System.Drawing.Size(128, 16)
        Me.lblHinban_1.TabIndex = 19
        Me.lblHinban_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblStatic_5
        '
        Me.lblStatic_5.BackColor = System.Drawing.Color.LightBlue
        Me.lblStatic_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatic_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_5.Location = New System.Drawing.Point(4, 4)
        Me.lblStatic_5.Name = "lblStatic_5"
        Me.lblStatic_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_5.Size = New System.Drawing.Size(128, 16)
        Me.lblStatic_5.TabIndex = 18
        Me.lblStatic_5.Text = "屋 外 フ ー ド"
        Me.lblStatic_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblColor)
        Me.Panel2.Controls.Add(Me.leadHinban_0)
        Me.Panel2.Controls.Add(Me.lblHinban_0)
        Me.Panel2.Controls.Add(Me.lblStatic_4)
        Me.Panel2.Location = New System.Drawing.Point(10, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(138, 156)
        Me.Panel2.TabIndex = 70
        '
        'lblColor
        '
        Me.lblColor.BackColor = System.Drawing.Color.Transparent
        Me.lblColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor.Location = New System.Drawing.Point(4, 134)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor.Size = New System.Drawing.Size(128, 16)
        Me.lblColor.TabIndex = 19
        Me.lblColor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'leadHinban_0
        '
        Me.leadHinban_0.Location = New System.Drawing.Point(4, 20)
        Me.leadHinban_0.Name = "leadHinban_0"
        Me.leadHinban_0.OcxState = CType(resources.GetObject("leadHinban_0.OcxState"), System.Windows.Forms.AxHost.State)
        Me.leadHinban_0.TabIndex = 16
        '
        'lblHinban_0
        '
        Me.lblHinban_0.BackColor = System.Drawing.Color.LightBlue
        Me.lblHinban_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHinban_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHinban_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHinban_0.Location = New System.Drawing.Point(4, 117)
        Me.lblHinban_0.Name = "lblHinban_0"
        Me.lblHinban_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHinban_0.Size = New System.Drawing.Size(128, 16)
        Me.lblHinban_0.TabIndex = 18
        Me.lblHinban_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblStatic_4
        '
        Me.lblStatic_4.BackColor = System.Drawing.Color.LightBlue
        Me.lblStatic_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatic_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_4.Location = New System.Drawing.Point(4, 4)
        Me.lblStatic_4.Name = "lblStatic_4"
        Me.lblStatic_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_4.Size = New System.Drawing.Size(128, 16)
        Me.lblStatic_4.TabIndex = 17
        Me.lblStatic_4.Text = "本　　　　体"
        Me.lblStatic_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cboRoomType
        '
        Me.cboRoomType.BackColor = System.Drawing.SystemColors.Window
        Me.cboRoomType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRoomType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRoomType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRoomType.Location = New System.Drawing.Point(236, 65)
        Me.cboRoomType.Name = "cboRoomType"
        Me.cboRoomType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRoomType.Size = New System.Drawing.Size(113, 20)
        Me.cboRoomType.TabIndex = 68
        '
        'lblStatic_2
        '
        Me.lblStatic_2.AutoSize = True
        Me.lblStatic_2.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_2.Location = New System.Drawing.Point(160, 68)
        Me.lblStatic_2.Name = "lblStatic_2"
        Me.lblStatic_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_2.Size = New System.Drawing.Size(59, 24)
        Me.lblStatic_2.TabIndex = 69
        Me.lblStatic_2.Text = "機器種類" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　用途："
        '
        'cboKikiSyu
        '
        Me.cboKikiSyu.BackColor = System.Drawing.SystemColors.Window
        Me.cboKikiSyu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboKikiSyu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKikiSyu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboKikiSyu.Location = New System.Drawing.Point(236, 34)
        Me.cboKikiSyu.Name = "cboKikiSyu"
        Me.cboKikiSyu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboKikiSyu.Size = New System.Drawing.Size(300, 20)
        Me.cboKikiSyu.TabIndex = 67
        '
        'lblStatic_0
        '
        Me.lblStatic_0.AutoSize = True
        Me.lblStatic_0.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_0.Location = New System.Drawing.Point(160, 39)
        Me.lblStatic_0.Name = "lblStatic_0"
        Me.lblStatic_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_0.Size = New System.Drawing.Size(59, 12)
        Me.lblStatic_0.TabIndex = 66
        Me.lblStatic_0.Text = "機器種類："
        '
        'cmdLouver
        '
        Me.cmdLouver.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdLouver.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLouver.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLouver.Location = New System.Drawing.Point(260, 148)
        Me.cmdLouver.Name = "cmdLouver"
        Me.cmdLouver.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLouver.Size = New System.Drawing.Size(98, 22)
        Me.cmdLouver.TabIndex = 58
        Me.cmdLouver.Text = "ﾙｰﾊﾞｰ品番変更"
        Me.cmdLouver.UseVisualStyleBackColor = False
        Me.cmdLouver.Visible = False
        '
        'cmdHontai_2
        '
        Me.cmdHontai_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdHontai_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHontai_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHontai_2.Location = New System.Drawing.Point(160, 529)
        Me.cmdHontai_2.Name = "cmdHontai_2"
        Me.cmdHontai_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHontai_2.Size = New System.Drawing.Size(105, 22)
        Me.cmdHontai_2.TabIndex = 80
        Me.cmdHontai_2.Text = "ｽｲｯﾁ品番変更"
        Me.cmdHontai_2.UseVisualStyleBackColor = False
        '
        'cmdHontai_1
        '
        Me.cmdHontai_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdHontai_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHontai_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHontai_1.Location = New System.Drawing.Point(160, 385)
        Me.cmdHontai_1.Name = "cmdHontai_1"
        Me.cmdHontai_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHontai_1.Size = New System.Drawing.Size(105, 22)
        Me.cmdHontai_1.TabIndex = 78
        Me.cmdHontai_1.Text = "ﾌｰﾄﾞ品番変更"
        Me.cmdHontai_1.UseVisualStyleBackColor = False
        '
        'cmdHontai_0
        '
        Me.cmdHontai_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdHontai_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHontai_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHontai_0.Location = New System.Drawing.Point(160, 148)
        Me.cmdHontai_0.Name = "cmdHontai_0"
        Me.cmdHontai_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHontai_0.Size = New System.Drawing.Size(98, 22)
        Me.cmdHontai_0.TabIndex = 70
        Me.cmdHontai_0.Text = "本体品番変更"
        Me.cmdHontai_0.UseVisualStyleBackColor = False
        '
        'lblStatic_13
        '
        Me.lblStatic_13.AutoSize = True
        Me.lblStatic_13.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatic_13.ForeColor = System.Drawing.Color.Blue
        Me.lblStatic_13.Location = New System.Drawing.Point(11, 15)
        Me.lblStatic_13.Name = "lblStatic_13"
        Me.lblStatic_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_13.Size = New System.Drawing.Size(110, 13)
        Me.lblStatic_13.TabIndex = 33
        Me.lblStatic_13.Text = "【現在の設定機種】"
        '
        'chkSw
        '
        Me.chkSw.AutoSize = True
        Me.chkSw.Location = New System.Drawing.Point(161, 458)
        Me.chkSw.Name = "chkSw"
        Me.chkSw.Size = New System.Drawing.Size(77, 16)
        Me.chkSw.TabIndex = 97
        Me.chkSw.Text = "スイッチなし"
        Me.chkSw.UseVisualStyleBackColor = True
        '
        'cboSw
        '
        Me.cboSw.BackColor = System.Drawing.SystemColors.Window
        Me.cboSw.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSw.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSw.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSw.Location = New System.Drawing.Point(162, 495)
        Me.cboSw.Name = "cboSw"
        Me.cboSw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSw.Size = New System.Drawing.Size(113, 20)
        Me.cboSw.TabIndex = 79
        Me.cboSw.Visible = False
        '
        'lblNeedQ
        '
        Me.lblNeedQ.AutoSize = True
        Me.lblNeedQ.BackColor = System.Drawing.Color.Transparent
        Me.lblNeedQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNeedQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNeedQ.Location = New System.Drawing.Point(296, 8)
        Me.lblNeedQ.Name = "lblNeedQ"
        Me.lblNeedQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNeedQ.Size = New System.Drawing.Size(0, 12)
        Me.lblNeedQ.TabIndex = 24
        '
        'lblStatic_10
        '
        Me.lblStatic_10.AutoSize = True
        Me.lblStatic_10.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_10.Location = New System.Drawing.Point(176, 8)
        Me.lblStatic_10.Name = "lblStatic_10"
        Me.lblStatic_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_10.Size = New System.Drawing.Size(118, 12)
        Me.lblStatic_10.TabIndex = 23
        Me.lblStatic_10.Text = "必要換気風量(m3/h)："
        '
        'lblRoomName
        '
        Me.lblRoomName.AutoSize = True
        Me.lblRoomName.BackColor = System.Drawing.Color.Transparent
        Me.lblRoomName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRoomName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRoomName.Location = New System.Drawing.Point(72, 8)
        Me.lblRoomName.Name = "lblRoomName"
        Me.lblRoomName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRoomName.Size = New System.Drawing.Size(0, 12)
        Me.lblRoomName.TabIndex = 22
        '
        'lblStatic_8
        '
        Me.lblStatic_8.AutoSize = True
        Me.lblStatic_8.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_8.Location = New System.Drawing.Point(24, 8)
        Me.lblStatic_8.Name = "lblStatic_8"
        Me.lblStatic_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_8.Size = New System.Drawing.Size(47, 12)
        Me.lblStatic_8.TabIndex = 21
        Me.lblStatic_8.Text = "部屋名："
        '
        'lstKikiType
        '
        Me.lstKikiType.FormattingEnabled = True
        Me.lstKikiType.ItemHeight = 12
        Me.lstKikiType.Location = New System.Drawing.Point(739, 8)
        Me.lstKikiType.Name = "lstKikiType"
        Me.lstKikiType.Size = New System.Drawing.Size(21, 16)
        Me.lstKikiType.TabIndex = 58
        Me.lstKikiType.Visible = False
        '
        'lstKikiFlg_N
        '
        Me.lstKikiFlg_N.FormattingEnabled = True
        Me.lstKikiFlg_N.ItemHeight = 12
        Me.lstKikiFlg_N.Location = New System.Drawing.Point(766, 8)
        Me.lstKikiFlg_N.Name = "lstKikiFlg_N"
        Me.lstKikiFlg_N.Size = New System.Drawing.Size(21, 16)
        Me.lstKikiFlg_N.TabIndex = 59
        Me.lstKikiFlg_N.Visible = False
        '
        'lstHoodCtrl
        '
        Me.lstHoodCtrl.FormattingEnabled = True
        Me.lstHoodCtrl.ItemHeight = 12
        Me.lstHoodCtrl.Location = New System.Drawing.Point(711, 8)
        Me.lstHoodCtrl.Name = "lstHoodCtrl"
        Me.lstHoodCtrl.Size = New System.Drawing.Size(21, 16)
        Me.lstHoodCtrl.TabIndex = 60
        Me.lstHoodCtrl.Visible = False
        '
        'lstUseCode
        '
        Me.lstUseCode.FormattingEnabled = True
        Me.lstUseCode.ItemHeight = 12
        Me.lstUseCode.Location = New System.Drawing.Point(372, 0)
        Me.lstUseCode.Name = "lstUseCode"
        Me.lstUseCode.Size = New System.Drawing.Size(38, 16)
        Me.lstUseCode.TabIndex = 61
        Me.lstUseCode.Visible = False
        '
        'lstShapeCode
        '
        Me.lstShapeCode.FormattingEnabled = True
        Me.lstShapeCode.ItemHeight = 12
        Me.lstShapeCode.Location = New System.Drawing.Point(327, 0)
        Me.lstShapeCode.Name = "lstShapeCode"
        Me.lstShapeCode.Size = New System.Drawing.Size(38, 16)
        Me.lstShapeCode.TabIndex = 62
        Me.lstShapeCode.Visible = False
        '
        'lstZaiCode
        '
        Me.lstZaiCode.FormattingEnabled = True
        Me.lstZaiCode.ItemHeight = 12
        Me.lstZaiCode.Location = New System.Drawing.Point(298, 0)
        Me.lstZaiCode.Name = "lstZaiCode"
        Me.lstZaiCode.Size = New System.Drawing.Size(38, 16)
        Me.lstZaiCode.TabIndex = 63
        Me.lstZaiCode.Visible = False
        '
        'lstRecNo_All
        '
        Me.lstRecNo_All.FormattingEnabled = True
        Me.lstRecNo_All.ItemHeight = 12
        Me.lstRecNo_All.Location = New System.Drawing.Point(766, -5)
        Me.lstRecNo_All.Name = "lstRecNo_All"
        Me.lstRecNo_All.Size = New System.Drawing.Size(21, 16)
        Me.lstRecNo_All.TabIndex = 64
        Me.lstRecNo_All.Visible = False
        '
        'frmHinban
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Azure
        Me.BackgroundImage = My.Resources.Resources.BackStoneLight
        Me.ClientSize = New System.Drawing.Size(794, 614)
        Me.Controls.Add(Me.lstRecNo_All)
        Me.Controls.Add(Me.lstZaiCode)
        Me.Controls.Add(Me.lstShapeCode)
        Me.Controls.Add(Me.lstUseCode)
        Me.Controls.Add(Me.lstHoodCtrl)
        Me.Controls.Add(Me.lstKikiFlg_N)
        Me.Controls.Add(Me.lstKikiType)
        Me.Controls.Add(Me.txtNoch)
        Me.Controls.Add(Me.txtHinban_1)
        Me.Controls.Add(Me.txtHinban_0)
        Me.Controls.Add(Me.fraStatic)
        Me.Controls.Add(Me.lblNeedQ)
        Me.Controls.Add(Me.lblStatic_10)
        Me.Controls.Add(Me.lblRoomName)
        Me.Controls.Add(Me.lblStatic_8)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHinban"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "品番情報"
        Me.fraStatic.ResumeLayout(False)
        Me.fraStatic.PerformLayout()
        Me.gboxAmi.ResumeLayout(False)
        Me.gboxAmi.PerformLayout()
        Me.gboxGarari.ResumeLayout(False)
        Me.gboxGarari.PerformLayout()
        Me.fraKiki.ResumeLayout(False)
        Me.fraKiki.PerformLayout()
        CType(Me.flexKiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexHinbanDummy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.leadKiki, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.flexHinban, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumDai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboxFD.ResumeLayout(False)
        Me.gboxFD.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.leadHinban_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.leadHinban_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.leadHinban_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
