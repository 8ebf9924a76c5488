Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.flexOther = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fraMess = New System.Windows.Forms.Panel()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.lblMess = New System.Windows.Forms.Label()
        Me.flexSelect = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.picPQ_1 = New System.Windows.Forms.PictureBox()
        Me.flexRoom = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.flexHinban = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmdAddKiki = New System.Windows.Forms.Button()
        Me.cmdHinban_0 = New System.Windows.Forms.Button()
        Me.cmdPlan = New System.Windows.Forms.Button()
        Me.cmdKikiInit = New System.Windows.Forms.Button()
        Me.flexZumen = New System.Windows.Forms.DataGridView()
        Me.flexAuto = New System.Windows.Forms.DataGridView()
        Me.optHanteiMode_1 = New System.Windows.Forms.RadioButton()
        Me.optHanteiMode_0 = New System.Windows.Forms.RadioButton()
        Me.lblKanki_2 = New System.Windows.Forms.Label()
        Me.lblRASA = New System.Windows.Forms.Label()
        Me.optRASA_1 = New System.Windows.Forms.RadioButton()
        Me.optRASA_0 = New System.Windows.Forms.RadioButton()
        Me.lblKanki_0 = New System.Windows.Forms.Label()
        Me.lblKanki_1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblKankiMes = New System.Windows.Forms.Label()
        Me.lblTekigou_1 = New System.Windows.Forms.Label()
        Me.lblVC_3 = New System.Windows.Forms.Label()
        Me.lblVC_2 = New System.Windows.Forms.Label()
        Me.lblKekka_5 = New System.Windows.Forms.Label()
        Me.lblKekka_4 = New System.Windows.Forms.Label()
        Me.lblKekka_3 = New System.Windows.Forms.Label()
        Me.lblKanki_5 = New System.Windows.Forms.Label()
        Me.lblKanki_3 = New System.Windows.Forms.Label()
        Me.lblKanki_4 = New System.Windows.Forms.Label()
        Me.lblVC_1 = New System.Windows.Forms.Label()
        Me.lblVC_0 = New System.Windows.Forms.Label()
        Me.lblTekigou_0 = New System.Windows.Forms.Label()
        Me.lblKekka_2 = New System.Windows.Forms.Label()
        Me.lblKekka_1 = New System.Windows.Forms.Label()
        Me.lblKekka_0 = New System.Windows.Forms.Label()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.tlsMenu = New System.Windows.Forms.ToolStrip()
        Me.tlsMenuBtn1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsMenuBtn2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsMenuBtn3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsMenuBtn4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsMenuBtn5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsMenuBtn51 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator51 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsMenuBtn52 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator52 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsMenuBtn53 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator53 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsMenuBtn6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsMenuBtn7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsMenuBtn8 = New System.Windows.Forms.ToolStripButton()
        Me.tlsMenuSpr = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsMenuProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.panWork = New System.Windows.Forms.Panel()
        Me.cmdKikiCls_1 = New System.Windows.Forms.Button()
        Me.cmdHinban_1 = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.flexAreaCalc = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.chkDuctHinSw = New System.Windows.Forms.CheckBox()
        Me.flexAreaCalc_6 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.flexPQPoint = New System.Windows.Forms.DataGridView()
        Me.lstNotchOnOff = New System.Windows.Forms.ListBox()
        Me.flexAreaCalc_4 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cboNotch = New System.Windows.Forms.ComboBox()
        Me.flexAreaCalc_5 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lstRoomType = New System.Windows.Forms.ListBox()
        Me.flexAreaCalc_3 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lstDelHinban = New System.Windows.Forms.ListBox()
        Me.flexAreaCalc_2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.txtKenzai = New System.Windows.Forms.TextBox()
        Me.lblDummy = New System.Windows.Forms.Label()
        Me.txtVC = New System.Windows.Forms.TextBox()
        Me.lstRoomName = New System.Windows.Forms.ListBox()
        Me.lstVent = New System.Windows.Forms.ListBox()
        Me.flexAreaCalc_1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lstDelRoom = New System.Windows.Forms.ListBox()
        Me.lblStatic6_1 = New System.Windows.Forms.Label()
        Me.lblStatic6_11 = New System.Windows.Forms.Label()
        Me.lstRoomHeigth = New System.Windows.Forms.ListBox()
        Me.lstFloor = New System.Windows.Forms.ListBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.stbMain = New System.Windows.Forms.StatusStrip()
        Me.stbMainLabel_0 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdKikiCls = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lstSWC = New System.Windows.Forms.ListBox()
        Me.lstSW = New System.Windows.Forms.ListBox()
        Me.cboSWC = New System.Windows.Forms.ComboBox()
        Me.cboSW = New System.Windows.Forms.ComboBox()
        Me.lblSWC = New System.Windows.Forms.Label()
        Me.lblSW = New System.Windows.Forms.Label()
        Me.txtRoomMat = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdSWFlg = New System.Windows.Forms.Button()
        Me.cmdUnitSetQhi = New System.Windows.Forms.Button()
        Me.flexKouseiPAC = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.flexKousei = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.flexOtherOrg = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.flexSelectOrg = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.panZyouji = New System.Windows.Forms.Panel()
        Me.optZyouji_0 = New System.Windows.Forms.RadioButton()
        Me.optZyouji_1 = New System.Windows.Forms.RadioButton()
        Me.pan_ApplyKbn = New System.Windows.Forms.Panel()
        Me.optApplyKbn_7 = New System.Windows.Forms.RadioButton()
        Me.optApplyKbn_0 = New System.Windows.Forms.RadioButton()
        Me.optApplyKbn_6 = New System.Windows.Forms.RadioButton()
        Me.optApplyKbn_5 = New System.Windows.Forms.RadioButton()
        Me.optApplyKbn_4 = New System.Windows.Forms.RadioButton()
        Me.optApplyKbn_3 = New System.Windows.Forms.RadioButton()
        Me.optApplyKbn_2 = New System.Windows.Forms.RadioButton()
        Me.optApplyKbn_1 = New System.Windows.Forms.RadioButton()
        Me.cmdUnitSet = New System.Windows.Forms.Button()
        Me.lblPtn = New System.Windows.Forms.Label()
        Me.lblStatic6_21 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdAuto = New System.Windows.Forms.Button()
        Me.cmdDelKiki = New System.Windows.Forms.Button()
        Me.lblStatic6_13 = New System.Windows.Forms.Label()
        Me.lblStatic6_12 = New System.Windows.Forms.Label()
        Me.lblStatic6_10 = New System.Windows.Forms.Label()
        Me.lblStatic6_3 = New System.Windows.Forms.Label()
        Me.lblStatic6_0 = New System.Windows.Forms.Label()
        Me.lblStatic6_2 = New System.Windows.Forms.Label()
        Me.fraKekka = New System.Windows.Forms.GroupBox()
        Me.fraRASA = New System.Windows.Forms.Panel()
        Me.panHanteiMode = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.panHantei_0 = New System.Windows.Forms.Panel()
        Me.lblKankiMes_1 = New System.Windows.Forms.Label()
        Me.panKyouyou_5 = New System.Windows.Forms.Panel()
        Me.lblHantei3_5 = New System.Windows.Forms.Label()
        Me.lblHantei2_5 = New System.Windows.Forms.Label()
        Me.lblTitle4_5 = New System.Windows.Forms.Label()
        Me.lblTitle2_5 = New System.Windows.Forms.Label()
        Me.lblHantei1_5 = New System.Windows.Forms.Label()
        Me.lblTitle3_5 = New System.Windows.Forms.Label()
        Me.lblTitle1_5 = New System.Windows.Forms.Label()
        Me.lblTitle_5 = New System.Windows.Forms.Label()
        Me.panKyouyou_4 = New System.Windows.Forms.Panel()
        Me.lblHantei3_4 = New System.Windows.Forms.Label()
        Me.lblHantei2_4 = New System.Windows.Forms.Label()
        Me.lblTitle4_4 = New System.Windows.Forms.Label()
        Me.lblTitle2_4 = New System.Windows.Forms.Label()
        Me.lblHantei1_4 = New System.Windows.Forms.Label()
        Me.lblTitle3_4 = New System.Windows.Forms.Label()
        Me.lblTitle1_4 = New System.Windows.Forms.Label()
        Me.lblTitle_4 = New System.Windows.Forms.Label()
        Me.panKyouyou_3 = New System.Windows.Forms.Panel()
        Me.lblHantei3_3 = New System.Windows.Forms.Label()
        Me.lblHantei2_3 = New System.Windows.Forms.Label()
        Me.lblTitle4_3 = New System.Windows.Forms.Label()
        Me.lblTitle2_3 = New System.Windows.Forms.Label()
        Me.lblHantei1_3 = New System.Windows.Forms.Label()
        Me.lblTitle3_3 = New System.Windows.Forms.Label()
        Me.lblTitle1_3 = New System.Windows.Forms.Label()
        Me.lblTitle_3 = New System.Windows.Forms.Label()
        Me.panKyouyou_2 = New System.Windows.Forms.Panel()
        Me.lblHantei3_2 = New System.Windows.Forms.Label()
        Me.lblHantei2_2 = New System.Windows.Forms.Label()
        Me.lblTitle4_2 = New System.Windows.Forms.Label()
        Me.lblTitle2_2 = New System.Windows.Forms.Label()
        Me.lblHantei1_2 = New System.Windows.Forms.Label()
        Me.lblTitle3_2 = New System.Windows.Forms.Label()
        Me.lblTitle1_2 = New System.Windows.Forms.Label()
        Me.lblTitle_2 = New System.Windows.Forms.Label()
        Me.panKyouyou_1 = New System.Windows.Forms.Panel()
        Me.lblHantei3_1 = New System.Windows.Forms.Label()
        Me.lblHantei2_1 = New System.Windows.Forms.Label()
        Me.lblTitle4_1 = New System.Windows.Forms.Label()
        Me.lblTitle2_1 = New System.Windows.Forms.Label()
        Me.lblHantei1_1 = New System.Windows.Forms.Label()
        Me.lblTitle3_1 = New System.Windows.Forms.Label()
        Me.lblTitle1_1 = New System.Windows.Forms.Label()
        Me.lblTitle_1 = New System.Windows.Forms.Label()
        Me.panKyouyou_0 = New System.Windows.Forms.Panel()
        Me.lblHantei3_0 = New System.Windows.Forms.Label()
        Me.lblHantei2_0 = New System.Windows.Forms.Label()
        Me.lblTitle4_0 = New System.Windows.Forms.Label()
        Me.lblTitle2_0 = New System.Windows.Forms.Label()
        Me.lblHantei1_0 = New System.Windows.Forms.Label()
        Me.lblTitle3_0 = New System.Windows.Forms.Label()
        Me.lblTitle1_0 = New System.Windows.Forms.Label()
        Me.lblTitle_0 = New System.Windows.Forms.Label()
        Me.panHantei_1 = New System.Windows.Forms.Panel()
        Me.lblKyouyou = New System.Windows.Forms.Label()
        Me.panItiran = New System.Windows.Forms.Panel()
        CType(Me.flexOther, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraMess.SuspendLayout()
        CType(Me.flexSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPQ_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexHinban, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexZumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlsMenu.SuspendLayout()
        Me.panWork.SuspendLayout()
        CType(Me.flexAreaCalc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexAreaCalc_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexPQPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexAreaCalc_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexAreaCalc_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexAreaCalc_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexAreaCalc_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexAreaCalc_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stbMain.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.flexKouseiPAC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexKousei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexOtherOrg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexSelectOrg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panZyouji.SuspendLayout()
        Me.pan_ApplyKbn.SuspendLayout()
        Me.fraKekka.SuspendLayout()
        Me.fraRASA.SuspendLayout()
        Me.panHanteiMode.SuspendLayout()
        Me.panHantei_0.SuspendLayout()
        Me.panKyouyou_5.SuspendLayout()
        Me.panKyouyou_4.SuspendLayout()
        Me.panKyouyou_3.SuspendLayout()
        Me.panKyouyou_2.SuspendLayout()
        Me.panKyouyou_1.SuspendLayout()
        Me.panKyouyou_0.SuspendLayout()
        Me.panHantei_1.SuspendLayout()
        Me.panItiran.SuspendLayout()
        Me.SuspendLayout()
        '
        'flexOther
        '
        Me.flexOther.ColumnInfo = "10,1,0,0,0,80,Columns:"
        Me.flexOther.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flexOther.Location = New System.Drawing.Point(0, 0)
        Me.flexOther.Name = "flexOther"
        Me.flexOther.Rows.DefaultSize = 16
        Me.flexOther.Size = New System.Drawing.Size(952, 279)
        Me.flexOther.TabIndex = 0
        Me.flexOther.Visible = False
        '
        'fraMess
        '
        Me.fraMess.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fraMess.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.fraMess.Controls.Add(Me.lblTarget)
        Me.fraMess.Controls.Add(Me.lblMess)
        Me.fraMess.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraMess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMess.Location = New System.Drawing.Point(318, 91)
        Me.fraMess.Name = "fraMess"
        Me.fraMess.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMess.Size = New System.Drawing.Size(353, 94)
        Me.fraMess.TabIndex = 370
        Me.fraMess.Visible = False
        '
        'lblTarget
        '
        Me.lblTarget.BackColor = System.Drawing.Color.Transparent
        Me.lblTarget.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTarget.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTarget.ForeColor = System.Drawing.Color.Black
        Me.lblTarget.Location = New System.Drawing.Point(74, 60)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTarget.Size = New System.Drawing.Size(193, 22)
        Me.lblTarget.TabIndex = 116
        Me.lblTarget.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMess
        '
        Me.lblMess.BackColor = System.Drawing.Color.Transparent
        Me.lblMess.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMess.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMess.ForeColor = System.Drawing.Color.Black
        Me.lblMess.Location = New System.Drawing.Point(15, 18)
        Me.lblMess.Name = "lblMess"
        Me.lblMess.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMess.Size = New System.Drawing.Size(321, 42)
        Me.lblMess.TabIndex = 115
        Me.lblMess.Text = "自動選定中・・・" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "－しばらくお待ち下さい－" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblMess.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flexSelect
        '
        Me.flexSelect.ColumnInfo = "10,1,0,0,0,85,Columns:"
        Me.flexSelect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flexSelect.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.flexSelect.Location = New System.Drawing.Point(0, 0)
        Me.flexSelect.Name = "flexSelect"
        Me.flexSelect.Rows.DefaultSize = 19
        Me.flexSelect.Size = New System.Drawing.Size(952, 279)
        Me.flexSelect.StyleInfo = resources.GetString("flexSelect.StyleInfo")
        Me.flexSelect.TabIndex = 0
        '
        'picPQ_1
        '
        Me.picPQ_1.BackColor = System.Drawing.Color.White
        Me.picPQ_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPQ_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPQ_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPQ_1.Location = New System.Drawing.Point(45, 9)
        Me.picPQ_1.Name = "picPQ_1"
        Me.picPQ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picPQ_1.Size = New System.Drawing.Size(241, 153)
        Me.picPQ_1.TabIndex = 328
        Me.picPQ_1.TabStop = False
        '
        'flexRoom
        '
        Me.flexRoom.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.flexRoom.Location = New System.Drawing.Point(31, 53)
        Me.flexRoom.Name = "flexRoom"
        Me.flexRoom.Rows.DefaultSize = 18
        Me.flexRoom.Size = New System.Drawing.Size(59, 47)
        Me.flexRoom.TabIndex = 330
        Me.flexRoom.Visible = False
        '
        'flexHinban
        '
        Me.flexHinban.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.flexHinban.Location = New System.Drawing.Point(215, 55)
        Me.flexHinban.Name = "flexHinban"
        Me.flexHinban.Rows.DefaultSize = 18
        Me.flexHinban.Size = New System.Drawing.Size(160, 65)
        Me.flexHinban.TabIndex = 329
        Me.flexHinban.Visible = False
        '
        'cmdAddKiki
        '
        Me.cmdAddKiki.Location = New System.Drawing.Point(338, 41)
        Me.cmdAddKiki.Name = "cmdAddKiki"
        Me.cmdAddKiki.Size = New System.Drawing.Size(120, 34)
        Me.cmdAddKiki.TabIndex = 6
        Me.cmdAddKiki.Text = "選択行の部屋に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "機器追加"
        Me.cmdAddKiki.UseVisualStyleBackColor = True
        '
        'cmdHinban_0
        '
        Me.cmdHinban_0.Location = New System.Drawing.Point(101, 41)
        Me.cmdHinban_0.Name = "cmdHinban_0"
        Me.cmdHinban_0.Size = New System.Drawing.Size(69, 34)
        Me.cmdHinban_0.TabIndex = 3
        Me.cmdHinban_0.Text = "品番変更"
        Me.cmdHinban_0.UseVisualStyleBackColor = True
        '
        'cmdPlan
        '
        Me.cmdPlan.Location = New System.Drawing.Point(710, 7)
        Me.cmdPlan.Name = "cmdPlan"
        Me.cmdPlan.Size = New System.Drawing.Size(112, 37)
        Me.cmdPlan.TabIndex = 9
        Me.cmdPlan.Text = "プラン変更"
        Me.cmdPlan.UseVisualStyleBackColor = True
        '
        'cmdKikiInit
        '
        Me.cmdKikiInit.Location = New System.Drawing.Point(832, 7)
        Me.cmdKikiInit.Name = "cmdKikiInit"
        Me.cmdKikiInit.Size = New System.Drawing.Size(112, 37)
        Me.cmdKikiInit.TabIndex = 10
        Me.cmdKikiInit.Text = "機器情報設定"
        Me.cmdKikiInit.UseVisualStyleBackColor = True
        '
        'flexZumen
        '
        Me.flexZumen.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flexZumen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.flexZumen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flexZumen.DefaultCellStyle = DataGridViewCellStyle9
        Me.flexZumen.Location = New System.Drawing.Point(26, 147)
        Me.flexZumen.Name = "flexZumen"
        Me.flexZumen.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flexZumen.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.flexZumen.RowTemplate.Height = 21
        Me.flexZumen.Size = New System.Drawing.Size(142, 63)
        Me.flexZumen.TabIndex = 322
        Me.flexZumen.Visible = False
        '
        'flexAuto
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flexAuto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.flexAuto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flexAuto.DefaultCellStyle = DataGridViewCellStyle4
        Me.flexAuto.Location = New System.Drawing.Point(182, 152)
        Me.flexAuto.Name = "flexAuto"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flexAuto.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.flexAuto.RowTemplate.Height = 21
        Me.flexAuto.Size = New System.Drawing.Size(84, 55)
        Me.flexAuto.TabIndex = 332
        '
        'optHanteiMode_1
        '
        Me.optHanteiMode_1.BackColor = System.Drawing.Color.Transparent
        Me.optHanteiMode_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHanteiMode_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optHanteiMode_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHanteiMode_1.Location = New System.Drawing.Point(101, 5)
        Me.optHanteiMode_1.Name = "optHanteiMode_1"
        Me.optHanteiMode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHanteiMode_1.Size = New System.Drawing.Size(90, 20)
        Me.optHanteiMode_1.TabIndex = 73
        Me.optHanteiMode_1.Text = "詳細表示"
        Me.optHanteiMode_1.UseVisualStyleBackColor = False
        '
        'optHanteiMode_0
        '
        Me.optHanteiMode_0.BackColor = System.Drawing.Color.Transparent
        Me.optHanteiMode_0.Checked = True
        Me.optHanteiMode_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHanteiMode_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optHanteiMode_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHanteiMode_0.Location = New System.Drawing.Point(11, 5)
        Me.optHanteiMode_0.Name = "optHanteiMode_0"
        Me.optHanteiMode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHanteiMode_0.Size = New System.Drawing.Size(90, 20)
        Me.optHanteiMode_0.TabIndex = 72
        Me.optHanteiMode_0.TabStop = True
        Me.optHanteiMode_0.Text = "一覧表示"
        Me.optHanteiMode_0.UseVisualStyleBackColor = False
        '
        'lblKanki_2
        '
        Me.lblKanki_2.BackColor = System.Drawing.Color.Transparent
        Me.lblKanki_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKanki_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKanki_2.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKanki_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKanki_2.Location = New System.Drawing.Point(289, 44)
        Me.lblKanki_2.Name = "lblKanki_2"
        Me.lblKanki_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKanki_2.Size = New System.Drawing.Size(135, 30)
        Me.lblKanki_2.TabIndex = 57
        Me.lblKanki_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRASA
        '
        Me.lblRASA.AutoSize = True
        Me.lblRASA.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRASA.Location = New System.Drawing.Point(3, 9)
        Me.lblRASA.Name = "lblRASA"
        Me.lblRASA.Size = New System.Drawing.Size(91, 13)
        Me.lblRASA.TabIndex = 74
        Me.lblRASA.Text = "機器風量切替"
        '
        'optRASA_1
        '
        Me.optRASA_1.BackColor = System.Drawing.Color.Transparent
        Me.optRASA_1.Checked = True
        Me.optRASA_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRASA_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optRASA_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRASA_1.Location = New System.Drawing.Point(178, 5)
        Me.optRASA_1.Name = "optRASA_1"
        Me.optRASA_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRASA_1.Size = New System.Drawing.Size(70, 20)
        Me.optRASA_1.TabIndex = 73
        Me.optRASA_1.TabStop = True
        Me.optRASA_1.Text = "排気側"
        Me.optRASA_1.UseVisualStyleBackColor = False
        '
        'optRASA_0
        '
        Me.optRASA_0.BackColor = System.Drawing.Color.Transparent
        Me.optRASA_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRASA_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optRASA_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRASA_0.Location = New System.Drawing.Point(104, 5)
        Me.optRASA_0.Name = "optRASA_0"
        Me.optRASA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRASA_0.Size = New System.Drawing.Size(70, 20)
        Me.optRASA_0.TabIndex = 72
        Me.optRASA_0.Text = "給気側"
        Me.optRASA_0.UseVisualStyleBackColor = False
        '
        'lblKanki_0
        '
        Me.lblKanki_0.BackColor = System.Drawing.Color.Transparent
        Me.lblKanki_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKanki_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKanki_0.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKanki_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKanki_0.Location = New System.Drawing.Point(137, 44)
        Me.lblKanki_0.Name = "lblKanki_0"
        Me.lblKanki_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKanki_0.Size = New System.Drawing.Size(154, 30)
        Me.lblKanki_0.TabIndex = 56
        Me.lblKanki_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKanki_1
        '
        Me.lblKanki_1.BackColor = System.Drawing.Color.Transparent
        Me.lblKanki_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKanki_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKanki_1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKanki_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKanki_1.Location = New System.Drawing.Point(423, 44)
        Me.lblKanki_1.Name = "lblKanki_1"
        Me.lblKanki_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKanki_1.Size = New System.Drawing.Size(95, 30)
        Me.lblKanki_1.TabIndex = 55
        Me.lblKanki_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(423, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(95, 21)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "判定"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(289, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(135, 21)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "設計換気量(m3/h)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(137, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(154, 21)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "必要換気量（m3/h）"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(546, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(89, 15)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "【換気回数】"
        '
        'lblKankiMes
        '
        Me.lblKankiMes.AutoSize = True
        Me.lblKankiMes.BackColor = System.Drawing.Color.Transparent
        Me.lblKankiMes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKankiMes.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKankiMes.ForeColor = System.Drawing.Color.Red
        Me.lblKankiMes.Location = New System.Drawing.Point(727, 4)
        Me.lblKankiMes.Name = "lblKankiMes"
        Me.lblKankiMes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKankiMes.Size = New System.Drawing.Size(193, 15)
        Me.lblKankiMes.TabIndex = 50
        Me.lblKankiMes.Text = "15%増：0.575回/ｈ以上で適合"
        Me.lblKankiMes.Visible = False
        '
        'lblTekigou_1
        '
        Me.lblTekigou_1.BackColor = System.Drawing.Color.Transparent
        Me.lblTekigou_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTekigou_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTekigou_1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTekigou_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTekigou_1.Location = New System.Drawing.Point(421, 115)
        Me.lblTekigou_1.Name = "lblTekigou_1"
        Me.lblTekigou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTekigou_1.Size = New System.Drawing.Size(95, 30)
        Me.lblTekigou_1.TabIndex = 47
        Me.lblTekigou_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVC_3
        '
        Me.lblVC_3.BackColor = System.Drawing.Color.Transparent
        Me.lblVC_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVC_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVC_3.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVC_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVC_3.Location = New System.Drawing.Point(287, 115)
        Me.lblVC_3.Name = "lblVC_3"
        Me.lblVC_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVC_3.Size = New System.Drawing.Size(135, 30)
        Me.lblVC_3.TabIndex = 46
        Me.lblVC_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVC_2
        '
        Me.lblVC_2.BackColor = System.Drawing.Color.Transparent
        Me.lblVC_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVC_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVC_2.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVC_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVC_2.Location = New System.Drawing.Point(135, 115)
        Me.lblVC_2.Name = "lblVC_2"
        Me.lblVC_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVC_2.Size = New System.Drawing.Size(154, 30)
        Me.lblVC_2.TabIndex = 45
        Me.lblVC_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKekka_5
        '
        Me.lblKekka_5.BackColor = System.Drawing.Color.Transparent
        Me.lblKekka_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKekka_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKekka_5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKekka_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKekka_5.Location = New System.Drawing.Point(421, 96)
        Me.lblKekka_5.Name = "lblKekka_5"
        Me.lblKekka_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKekka_5.Size = New System.Drawing.Size(95, 21)
        Me.lblKekka_5.TabIndex = 44
        Me.lblKekka_5.Text = "比率(給/排)"
        Me.lblKekka_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKekka_4
        '
        Me.lblKekka_4.BackColor = System.Drawing.Color.Transparent
        Me.lblKekka_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKekka_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKekka_4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKekka_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKekka_4.Location = New System.Drawing.Point(287, 96)
        Me.lblKekka_4.Name = "lblKekka_4"
        Me.lblKekka_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKekka_4.Size = New System.Drawing.Size(135, 21)
        Me.lblKekka_4.TabIndex = 43
        Me.lblKekka_4.Text = "給気風量(m3/h)"
        Me.lblKekka_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKekka_3
        '
        Me.lblKekka_3.BackColor = System.Drawing.Color.Transparent
        Me.lblKekka_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKekka_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKekka_3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKekka_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKekka_3.Location = New System.Drawing.Point(135, 96)
        Me.lblKekka_3.Name = "lblKekka_3"
        Me.lblKekka_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKekka_3.Size = New System.Drawing.Size(154, 21)
        Me.lblKekka_3.TabIndex = 42
        Me.lblKekka_3.Text = "排気風量(m3/h)"
        Me.lblKekka_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKanki_5
        '
        Me.lblKanki_5.AutoSize = True
        Me.lblKanki_5.BackColor = System.Drawing.Color.Transparent
        Me.lblKanki_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKanki_5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKanki_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKanki_5.Location = New System.Drawing.Point(247, 76)
        Me.lblKanki_5.Name = "lblKanki_5"
        Me.lblKanki_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKanki_5.Size = New System.Drawing.Size(241, 15)
        Me.lblKanki_5.TabIndex = 41
        Me.lblKanki_5.Text = "※排気風量≦給気風量の場合に適合"
        '
        'lblKanki_3
        '
        Me.lblKanki_3.BackColor = System.Drawing.Color.Transparent
        Me.lblKanki_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKanki_3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKanki_3.ForeColor = System.Drawing.Color.Blue
        Me.lblKanki_3.Location = New System.Drawing.Point(137, 76)
        Me.lblKanki_3.Name = "lblKanki_3"
        Me.lblKanki_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKanki_3.Size = New System.Drawing.Size(110, 14)
        Me.lblKanki_3.TabIndex = 40
        Me.lblKanki_3.Text = "【給排バランス】"
        '
        'lblKanki_4
        '
        Me.lblKanki_4.AutoSize = True
        Me.lblKanki_4.BackColor = System.Drawing.Color.Transparent
        Me.lblKanki_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKanki_4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKanki_4.ForeColor = System.Drawing.Color.Blue
        Me.lblKanki_4.Location = New System.Drawing.Point(139, 2)
        Me.lblKanki_4.Name = "lblKanki_4"
        Me.lblKanki_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKanki_4.Size = New System.Drawing.Size(73, 15)
        Me.lblKanki_4.TabIndex = 38
        Me.lblKanki_4.Text = "【換気量】"
        '
        'lblVC_1
        '
        Me.lblVC_1.BackColor = System.Drawing.Color.Transparent
        Me.lblVC_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVC_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVC_1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVC_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVC_1.Location = New System.Drawing.Point(696, 44)
        Me.lblVC_1.Name = "lblVC_1"
        Me.lblVC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVC_1.Size = New System.Drawing.Size(135, 30)
        Me.lblVC_1.TabIndex = 21
        Me.lblVC_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVC_0
        '
        Me.lblVC_0.BackColor = System.Drawing.Color.Transparent
        Me.lblVC_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVC_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVC_0.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVC_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVC_0.Location = New System.Drawing.Point(544, 44)
        Me.lblVC_0.Name = "lblVC_0"
        Me.lblVC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVC_0.Size = New System.Drawing.Size(154, 30)
        Me.lblVC_0.TabIndex = 20
        Me.lblVC_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTekigou_0
        '
        Me.lblTekigou_0.BackColor = System.Drawing.Color.Transparent
        Me.lblTekigou_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTekigou_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTekigou_0.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTekigou_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTekigou_0.Location = New System.Drawing.Point(830, 44)
        Me.lblTekigou_0.Name = "lblTekigou_0"
        Me.lblTekigou_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTekigou_0.Size = New System.Drawing.Size(95, 30)
        Me.lblTekigou_0.TabIndex = 19
        Me.lblTekigou_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKekka_2
        '
        Me.lblKekka_2.BackColor = System.Drawing.Color.Transparent
        Me.lblKekka_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKekka_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKekka_2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKekka_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKekka_2.Location = New System.Drawing.Point(830, 24)
        Me.lblKekka_2.Name = "lblKekka_2"
        Me.lblKekka_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKekka_2.Size = New System.Drawing.Size(95, 21)
        Me.lblKekka_2.TabIndex = 16
        Me.lblKekka_2.Text = "判定"
        Me.lblKekka_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKekka_1
        '
        Me.lblKekka_1.BackColor = System.Drawing.Color.Transparent
        Me.lblKekka_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKekka_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKekka_1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKekka_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKekka_1.Location = New System.Drawing.Point(696, 24)
        Me.lblKekka_1.Name = "lblKekka_1"
        Me.lblKekka_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKekka_1.Size = New System.Drawing.Size(135, 21)
        Me.lblKekka_1.TabIndex = 15
        Me.lblKekka_1.Text = "設計換気回数"
        Me.lblKekka_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKekka_0
        '
        Me.lblKekka_0.BackColor = System.Drawing.Color.Transparent
        Me.lblKekka_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKekka_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKekka_0.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKekka_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKekka_0.Location = New System.Drawing.Point(544, 24)
        Me.lblKekka_0.Name = "lblKekka_0"
        Me.lblKekka_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKekka_0.Size = New System.Drawing.Size(154, 21)
        Me.lblKekka_0.TabIndex = 14
        Me.lblKekka_0.Text = "必要換気回数"
        Me.lblKekka_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblComment
        '
        Me.lblComment.BackColor = System.Drawing.Color.Transparent
        Me.lblComment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblComment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblComment.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblComment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblComment.Location = New System.Drawing.Point(135, 85)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblComment.Size = New System.Drawing.Size(382, 50)
        Me.lblComment.TabIndex = 49
        Me.lblComment.Text = "給気口の数はよろしいですか？" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（給気口は 10 ～12 畳に １個が目安です）"
        Me.lblComment.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblComment.Visible = False
        '
        'tlsMenu
        '
        Me.tlsMenu.AutoSize = False
        Me.tlsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlsMenuBtn1, Me.ToolStripSeparator1, Me.tlsMenuBtn2, Me.ToolStripSeparator2, Me.tlsMenuBtn3, Me.ToolStripSeparator3, Me.tlsMenuBtn4, Me.ToolStripSeparator4, Me.tlsMenuBtn5, Me.ToolStripSeparator5, Me.tlsMenuBtn51, Me.ToolStripSeparator51, Me.tlsMenuBtn52, Me.ToolStripSeparator52, Me.tlsMenuBtn53, Me.ToolStripSeparator53, Me.tlsMenuBtn6, Me.ToolStripSeparator6, Me.tlsMenuBtn7, Me.ToolStripSeparator7, Me.tlsMenuBtn8, Me.tlsMenuSpr, Me.tlsMenuProgBar})
        Me.tlsMenu.Location = New System.Drawing.Point(0, 0)
        Me.tlsMenu.Name = "tlsMenu"
        Me.tlsMenu.Size = New System.Drawing.Size(952, 53)
        Me.tlsMenu.TabIndex = 318
        Me.tlsMenu.Text = "ToolStrip1"
        '
        'tlsMenuBtn1
        '
        Me.tlsMenuBtn1.AutoSize = False
        Me.tlsMenuBtn1.BackColor = System.Drawing.SystemColors.Control
        Me.tlsMenuBtn1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsMenuBtn1.ForeColor = System.Drawing.Color.Black
        Me.tlsMenuBtn1.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.tlsMenuBtn1.Name = "tlsMenuBtn1"
        Me.tlsMenuBtn1.Size = New System.Drawing.Size(76, 50)
        Me.tlsMenuBtn1.Text = "処理メニュー"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 53)
        '
        'tlsMenuBtn2
        '
        Me.tlsMenuBtn2.AutoSize = False
        Me.tlsMenuBtn2.BackColor = System.Drawing.SystemColors.Control
        Me.tlsMenuBtn2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsMenuBtn2.ForeColor = System.Drawing.Color.Black
        Me.tlsMenuBtn2.Image = CType(resources.GetObject("tlsMenuBtn2.Image"), System.Drawing.Image)
        Me.tlsMenuBtn2.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.tlsMenuBtn2.Name = "tlsMenuBtn2"
        Me.tlsMenuBtn2.Size = New System.Drawing.Size(80, 50)
        Me.tlsMenuBtn2.Text = "物件情報"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 53)
        '
        'tlsMenuBtn3
        '
        Me.tlsMenuBtn3.AutoSize = False
        Me.tlsMenuBtn3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsMenuBtn3.ForeColor = System.Drawing.Color.Black
        Me.tlsMenuBtn3.Image = CType(resources.GetObject("tlsMenuBtn3.Image"), System.Drawing.Image)
        Me.tlsMenuBtn3.ImageTransparentColor = System.Drawing.SystemColors.Control
        Me.tlsMenuBtn3.Name = "tlsMenuBtn3"
        Me.tlsMenuBtn3.Size = New System.Drawing.Size(80, 50)
        Me.tlsMenuBtn3.Text = "図面設定"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 53)
        '
        'tlsMenuBtn4
        '
        Me.tlsMenuBtn4.AutoSize = False
        Me.tlsMenuBtn4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsMenuBtn4.ForeColor = System.Drawing.Color.Black
        Me.tlsMenuBtn4.Image = CType(resources.GetObject("tlsMenuBtn4.Image"), System.Drawing.Image)
        Me.tlsMenuBtn4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsMenuBtn4.Name = "tlsMenuBtn4"
        Me.tlsMenuBtn4.Size = New System.Drawing.Size(80, 50)
        Me.tlsMenuBtn4.Text = "部屋設定"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 53)
        '
        'tlsMenuBtn5
        '
        Me.tlsMenuBtn5.AutoSize = False
        Me.tlsMenuBtn5.Checked = True
        Me.tlsMenuBtn5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tlsMenuBtn5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsMenuBtn5.ForeColor = System.Drawing.Color.Black
        Me.tlsMenuBtn5.Image = CType(resources.GetObject("tlsMenuBtn5.Image"), System.Drawing.Image)
        Me.tlsMenuBtn5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsMenuBtn5.Name = "tlsMenuBtn5"
        Me.tlsMenuBtn5.Size = New System.Drawing.Size(80, 50)
        Me.tlsMenuBtn5.Text = "機器設定"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 53)
        '
        'tlsMenuBtn51
        '
        Me.tlsMenuBtn51.AutoSize = False
        Me.tlsMenuBtn51.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsMenuBtn51.Image = CType(resources.GetObject("tlsMenuBtn51.Image"), System.Drawing.Image)
        Me.tlsMenuBtn51.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsMenuBtn51.Name = "tlsMenuBtn51"
        Me.tlsMenuBtn51.Size = New System.Drawing.Size(80, 50)
        Me.tlsMenuBtn51.Text = "プランニング"
        '
        'ToolStripSeparator51
        '
        Me.ToolStripSeparator51.Name = "ToolStripSeparator51"
        Me.ToolStripSeparator51.Size = New System.Drawing.Size(6, 53)
        '
        'tlsMenuBtn52
        '
        Me.tlsMenuBtn52.AutoSize = False
        Me.tlsMenuBtn52.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsMenuBtn52.Image = CType(resources.GetObject("tlsMenuBtn52.Image"), System.Drawing.Image)
        Me.tlsMenuBtn52.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsMenuBtn52.Name = "tlsMenuBtn52"
        Me.tlsMenuBtn52.Size = New System.Drawing.Size(80, 50)
        Me.tlsMenuBtn52.Text = "詳細確認設定"
        '
        'ToolStripSeparator52
        '
        Me.ToolStripSeparator52.Name = "ToolStripSeparator52"
        Me.ToolStripSeparator52.Size = New System.Drawing.Size(6, 53)
        '
        'tlsMenuBtn53
        '
        Me.tlsMenuBtn53.AutoSize = False
        Me.tlsMenuBtn53.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsMenuBtn53.Image = CType(resources.GetObject("tlsMenuBtn53.Image"), System.Drawing.Image)
        Me.tlsMenuBtn53.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsMenuBtn53.Name = "tlsMenuBtn53"
        Me.tlsMenuBtn53.Size = New System.Drawing.Size(80, 50)
        Me.tlsMenuBtn53.Text = "換気計算判定"
        '
        'ToolStripSeparator53
        '
        Me.ToolStripSeparator53.Name = "ToolStripSeparator53"
        Me.ToolStripSeparator53.Size = New System.Drawing.Size(6, 53)
        '
        'tlsMenuBtn6
        '
        Me.tlsMenuBtn6.AutoSize = False
        Me.tlsMenuBtn6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsMenuBtn6.ForeColor = System.Drawing.Color.Black
        Me.tlsMenuBtn6.Image = CType(resources.GetObject("tlsMenuBtn6.Image"), System.Drawing.Image)
        Me.tlsMenuBtn6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsMenuBtn6.Name = "tlsMenuBtn6"
        Me.tlsMenuBtn6.Size = New System.Drawing.Size(80, 50)
        Me.tlsMenuBtn6.Text = "申請用プラン図"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 53)
        '
        'tlsMenuBtn7
        '
        Me.tlsMenuBtn7.AutoSize = False
        Me.tlsMenuBtn7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsMenuBtn7.ForeColor = System.Drawing.Color.Black
        Me.tlsMenuBtn7.Image = CType(resources.GetObject("tlsMenuBtn7.Image"), System.Drawing.Image)
        Me.tlsMenuBtn7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsMenuBtn7.Name = "tlsMenuBtn7"
        Me.tlsMenuBtn7.Size = New System.Drawing.Size(80, 50)
        Me.tlsMenuBtn7.Text = "客先用プラン図"
        Me.tlsMenuBtn7.ToolTipText = "客先用プラン図"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 53)
        '
        'tlsMenuBtn8
        '
        Me.tlsMenuBtn8.AutoSize = False
        Me.tlsMenuBtn8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsMenuBtn8.ForeColor = System.Drawing.Color.Black
        Me.tlsMenuBtn8.Image = CType(resources.GetObject("tlsMenuBtn8.Image"), System.Drawing.Image)
        Me.tlsMenuBtn8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsMenuBtn8.Name = "tlsMenuBtn8"
        Me.tlsMenuBtn8.Size = New System.Drawing.Size(80, 50)
        Me.tlsMenuBtn8.Text = "帳票印刷"
        '
        'tlsMenuSpr
        '
        Me.tlsMenuSpr.Name = "tlsMenuSpr"
        Me.tlsMenuSpr.Size = New System.Drawing.Size(6, 53)
        '
        'tlsMenuProgBar
        '
        Me.tlsMenuProgBar.AutoSize = False
        Me.tlsMenuProgBar.Name = "tlsMenuProgBar"
        Me.tlsMenuProgBar.Size = New System.Drawing.Size(50, 30)
        Me.tlsMenuProgBar.Visible = False
        '
        'panWork
        '
        Me.panWork.Controls.Add(Me.picPQ_1)
        Me.panWork.Controls.Add(Me.cmdKikiCls_1)
        Me.panWork.Controls.Add(Me.cmdHinban_1)
        Me.panWork.Controls.Add(Me.flexAuto)
        Me.panWork.Controls.Add(Me.flexZumen)
        Me.panWork.Controls.Add(Me.cmdPrint)
        Me.panWork.Controls.Add(Me.flexRoom)
        Me.panWork.Controls.Add(Me.flexAreaCalc)
        Me.panWork.Controls.Add(Me.chkDuctHinSw)
        Me.panWork.Controls.Add(Me.flexHinban)
        Me.panWork.Controls.Add(Me.flexAreaCalc_6)
        Me.panWork.Controls.Add(Me.flexPQPoint)
        Me.panWork.Controls.Add(Me.lstNotchOnOff)
        Me.panWork.Controls.Add(Me.flexAreaCalc_4)
        Me.panWork.Controls.Add(Me.cboNotch)
        Me.panWork.Controls.Add(Me.flexAreaCalc_5)
        Me.panWork.Controls.Add(Me.lstRoomType)
        Me.panWork.Controls.Add(Me.flexAreaCalc_3)
        Me.panWork.Controls.Add(Me.lstDelHinban)
        Me.panWork.Controls.Add(Me.flexAreaCalc_2)
        Me.panWork.Controls.Add(Me.txtKenzai)
        Me.panWork.Controls.Add(Me.lblDummy)
        Me.panWork.Controls.Add(Me.txtVC)
        Me.panWork.Controls.Add(Me.lstRoomName)
        Me.panWork.Controls.Add(Me.lstVent)
        Me.panWork.Controls.Add(Me.flexAreaCalc_1)
        Me.panWork.Controls.Add(Me.lstDelRoom)
        Me.panWork.Controls.Add(Me.lblStatic6_1)
        Me.panWork.Controls.Add(Me.lblStatic6_11)
        Me.panWork.Controls.Add(Me.lstRoomHeigth)
        Me.panWork.Controls.Add(Me.lstFloor)
        Me.panWork.Location = New System.Drawing.Point(208, 664)
        Me.panWork.Name = "panWork"
        Me.panWork.Size = New System.Drawing.Size(318, 174)
        Me.panWork.TabIndex = 332
        Me.panWork.Visible = False
        '
        'cmdKikiCls_1
        '
        Me.cmdKikiCls_1.Location = New System.Drawing.Point(110, 9)
        Me.cmdKikiCls_1.Name = "cmdKikiCls_1"
        Me.cmdKikiCls_1.Size = New System.Drawing.Size(69, 37)
        Me.cmdKikiCls_1.TabIndex = 522
        Me.cmdKikiCls_1.Text = "機器クリア"
        Me.cmdKikiCls_1.UseVisualStyleBackColor = True
        '
        'cmdHinban_1
        '
        Me.cmdHinban_1.Location = New System.Drawing.Point(32, 7)
        Me.cmdHinban_1.Name = "cmdHinban_1"
        Me.cmdHinban_1.Size = New System.Drawing.Size(69, 40)
        Me.cmdHinban_1.TabIndex = 521
        Me.cmdHinban_1.Text = "品番変更"
        Me.cmdHinban_1.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.Black
        Me.cmdPrint.Location = New System.Drawing.Point(264, 19)
        Me.cmdPrint.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(120, 38)
        Me.cmdPrint.TabIndex = 331
        Me.cmdPrint.Text = "機器設定一覧表ﾌﾟﾚﾋﾞｭｰ・印刷"
        Me.cmdPrint.UseVisualStyleBackColor = True
        Me.cmdPrint.Visible = False
        '
        'flexAreaCalc
        '
        Me.flexAreaCalc.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.flexAreaCalc.Location = New System.Drawing.Point(10, 28)
        Me.flexAreaCalc.Name = "flexAreaCalc"
        Me.flexAreaCalc.Rows.DefaultSize = 18
        Me.flexAreaCalc.Size = New System.Drawing.Size(51, 50)
        Me.flexAreaCalc.TabIndex = 366
        Me.flexAreaCalc.Visible = False
        '
        'chkDuctHinSw
        '
        Me.chkDuctHinSw.AutoSize = True
        Me.chkDuctHinSw.Location = New System.Drawing.Point(127, 61)
        Me.chkDuctHinSw.Name = "chkDuctHinSw"
        Me.chkDuctHinSw.Size = New System.Drawing.Size(82, 16)
        Me.chkDuctHinSw.TabIndex = 316
        Me.chkDuctHinSw.Text = "CheckBox1"
        Me.chkDuctHinSw.UseVisualStyleBackColor = True
        Me.chkDuctHinSw.Visible = False
        '
        'flexAreaCalc_6
        '
        Me.flexAreaCalc_6.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexAreaCalc_6.AllowEditing = False
        Me.flexAreaCalc_6.ColumnInfo = resources.GetString("flexAreaCalc_6.ColumnInfo")
        Me.flexAreaCalc_6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.flexAreaCalc_6.Location = New System.Drawing.Point(213, 94)
        Me.flexAreaCalc_6.Name = "flexAreaCalc_6"
        Me.flexAreaCalc_6.Rows.Count = 3
        Me.flexAreaCalc_6.Rows.DefaultSize = 19
        Me.flexAreaCalc_6.Size = New System.Drawing.Size(90, 47)
        Me.flexAreaCalc_6.StyleInfo = resources.GetString("flexAreaCalc_6.StyleInfo")
        Me.flexAreaCalc_6.TabIndex = 520
        Me.flexAreaCalc_6.Visible = False
        '
        'flexPQPoint
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flexPQPoint.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.flexPQPoint.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flexPQPoint.DefaultCellStyle = DataGridViewCellStyle7
        Me.flexPQPoint.Location = New System.Drawing.Point(4, 55)
        Me.flexPQPoint.Name = "flexPQPoint"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flexPQPoint.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.flexPQPoint.RowTemplate.Height = 21
        Me.flexPQPoint.Size = New System.Drawing.Size(42, 32)
        Me.flexPQPoint.TabIndex = 367
        Me.flexPQPoint.Visible = False
        '
        'lstNotchOnOff
        '
        Me.lstNotchOnOff.FormattingEnabled = True
        Me.lstNotchOnOff.ItemHeight = 12
        Me.lstNotchOnOff.Location = New System.Drawing.Point(274, 18)
        Me.lstNotchOnOff.Name = "lstNotchOnOff"
        Me.lstNotchOnOff.Size = New System.Drawing.Size(8, 4)
        Me.lstNotchOnOff.TabIndex = 315
        Me.lstNotchOnOff.Visible = False
        '
        'flexAreaCalc_4
        '
        Me.flexAreaCalc_4.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexAreaCalc_4.AllowEditing = False
        Me.flexAreaCalc_4.ColumnInfo = resources.GetString("flexAreaCalc_4.ColumnInfo")
        Me.flexAreaCalc_4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.flexAreaCalc_4.Location = New System.Drawing.Point(106, 94)
        Me.flexAreaCalc_4.Name = "flexAreaCalc_4"
        Me.flexAreaCalc_4.Rows.Count = 3
        Me.flexAreaCalc_4.Rows.DefaultSize = 19
        Me.flexAreaCalc_4.Size = New System.Drawing.Size(90, 47)
        Me.flexAreaCalc_4.StyleInfo = resources.GetString("flexAreaCalc_4.StyleInfo")
        Me.flexAreaCalc_4.TabIndex = 518
        Me.flexAreaCalc_4.Visible = False
        '
        'cboNotch
        '
        Me.cboNotch.FormattingEnabled = True
        Me.cboNotch.Location = New System.Drawing.Point(274, 33)
        Me.cboNotch.Name = "cboNotch"
        Me.cboNotch.Size = New System.Drawing.Size(23, 20)
        Me.cboNotch.TabIndex = 313
        Me.cboNotch.Visible = False
        '
        'flexAreaCalc_5
        '
        Me.flexAreaCalc_5.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexAreaCalc_5.AllowEditing = False
        Me.flexAreaCalc_5.ColumnInfo = resources.GetString("flexAreaCalc_5.ColumnInfo")
        Me.flexAreaCalc_5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.flexAreaCalc_5.Location = New System.Drawing.Point(148, 99)
        Me.flexAreaCalc_5.Name = "flexAreaCalc_5"
        Me.flexAreaCalc_5.Rows.Count = 3
        Me.flexAreaCalc_5.Rows.DefaultSize = 19
        Me.flexAreaCalc_5.Size = New System.Drawing.Size(90, 47)
        Me.flexAreaCalc_5.StyleInfo = resources.GetString("flexAreaCalc_5.StyleInfo")
        Me.flexAreaCalc_5.TabIndex = 519
        Me.flexAreaCalc_5.Visible = False
        '
        'lstRoomType
        '
        Me.lstRoomType.BackColor = System.Drawing.SystemColors.Window
        Me.lstRoomType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstRoomType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstRoomType.ItemHeight = 12
        Me.lstRoomType.Location = New System.Drawing.Point(107, 6)
        Me.lstRoomType.Name = "lstRoomType"
        Me.lstRoomType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstRoomType.Size = New System.Drawing.Size(33, 16)
        Me.lstRoomType.TabIndex = 94
        Me.lstRoomType.Visible = False
        '
        'flexAreaCalc_3
        '
        Me.flexAreaCalc_3.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexAreaCalc_3.AllowEditing = False
        Me.flexAreaCalc_3.ColumnInfo = resources.GetString("flexAreaCalc_3.ColumnInfo")
        Me.flexAreaCalc_3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.flexAreaCalc_3.Location = New System.Drawing.Point(52, 86)
        Me.flexAreaCalc_3.Name = "flexAreaCalc_3"
        Me.flexAreaCalc_3.Rows.Count = 3
        Me.flexAreaCalc_3.Rows.DefaultSize = 19
        Me.flexAreaCalc_3.Size = New System.Drawing.Size(90, 47)
        Me.flexAreaCalc_3.StyleInfo = resources.GetString("flexAreaCalc_3.StyleInfo")
        Me.flexAreaCalc_3.TabIndex = 517
        Me.flexAreaCalc_3.Visible = False
        '
        'lstDelHinban
        '
        Me.lstDelHinban.BackColor = System.Drawing.SystemColors.Window
        Me.lstDelHinban.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstDelHinban.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstDelHinban.ItemHeight = 12
        Me.lstDelHinban.Location = New System.Drawing.Point(52, 9)
        Me.lstDelHinban.Name = "lstDelHinban"
        Me.lstDelHinban.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstDelHinban.Size = New System.Drawing.Size(49, 16)
        Me.lstDelHinban.TabIndex = 92
        Me.lstDelHinban.Visible = False
        '
        'flexAreaCalc_2
        '
        Me.flexAreaCalc_2.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexAreaCalc_2.AllowEditing = False
        Me.flexAreaCalc_2.ColumnInfo = resources.GetString("flexAreaCalc_2.ColumnInfo")
        Me.flexAreaCalc_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.flexAreaCalc_2.Location = New System.Drawing.Point(10, 82)
        Me.flexAreaCalc_2.Name = "flexAreaCalc_2"
        Me.flexAreaCalc_2.Rows.Count = 3
        Me.flexAreaCalc_2.Rows.DefaultSize = 19
        Me.flexAreaCalc_2.Size = New System.Drawing.Size(90, 47)
        Me.flexAreaCalc_2.StyleInfo = resources.GetString("flexAreaCalc_2.StyleInfo")
        Me.flexAreaCalc_2.TabIndex = 516
        Me.flexAreaCalc_2.Visible = False
        '
        'txtKenzai
        '
        Me.txtKenzai.AcceptsReturn = True
        Me.txtKenzai.BackColor = System.Drawing.SystemColors.Window
        Me.txtKenzai.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKenzai.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKenzai.Location = New System.Drawing.Point(327, 3)
        Me.txtKenzai.MaxLength = 0
        Me.txtKenzai.Name = "txtKenzai"
        Me.txtKenzai.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKenzai.Size = New System.Drawing.Size(36, 19)
        Me.txtKenzai.TabIndex = 88
        Me.txtKenzai.Text = "Text1"
        Me.txtKenzai.Visible = False
        '
        'lblDummy
        '
        Me.lblDummy.AutoSize = True
        Me.lblDummy.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDummy.Location = New System.Drawing.Point(348, 15)
        Me.lblDummy.Name = "lblDummy"
        Me.lblDummy.Size = New System.Drawing.Size(15, 13)
        Me.lblDummy.TabIndex = 326
        Me.lblDummy.Text = "A"
        Me.lblDummy.Visible = False
        '
        'txtVC
        '
        Me.txtVC.AcceptsReturn = True
        Me.txtVC.BackColor = System.Drawing.SystemColors.Window
        Me.txtVC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVC.Location = New System.Drawing.Point(288, 6)
        Me.txtVC.MaxLength = 0
        Me.txtVC.Name = "txtVC"
        Me.txtVC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVC.Size = New System.Drawing.Size(60, 19)
        Me.txtVC.TabIndex = 85
        Me.txtVC.Text = "Text1"
        Me.txtVC.Visible = False
        '
        'lstRoomName
        '
        Me.lstRoomName.BackColor = System.Drawing.SystemColors.Window
        Me.lstRoomName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstRoomName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstRoomName.ItemHeight = 12
        Me.lstRoomName.Location = New System.Drawing.Point(10, 6)
        Me.lstRoomName.Name = "lstRoomName"
        Me.lstRoomName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstRoomName.Size = New System.Drawing.Size(36, 16)
        Me.lstRoomName.TabIndex = 89
        Me.lstRoomName.Visible = False
        '
        'lstVent
        '
        Me.lstVent.BackColor = System.Drawing.SystemColors.Window
        Me.lstVent.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstVent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstVent.ItemHeight = 12
        Me.lstVent.Location = New System.Drawing.Point(59, 46)
        Me.lstVent.Name = "lstVent"
        Me.lstVent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstVent.Size = New System.Drawing.Size(41, 16)
        Me.lstVent.TabIndex = 90
        Me.lstVent.Visible = False
        '
        'flexAreaCalc_1
        '
        Me.flexAreaCalc_1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexAreaCalc_1.AllowEditing = False
        Me.flexAreaCalc_1.ColumnInfo = resources.GetString("flexAreaCalc_1.ColumnInfo")
        Me.flexAreaCalc_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.flexAreaCalc_1.Location = New System.Drawing.Point(-22, 82)
        Me.flexAreaCalc_1.Name = "flexAreaCalc_1"
        Me.flexAreaCalc_1.Rows.Count = 3
        Me.flexAreaCalc_1.Rows.DefaultSize = 19
        Me.flexAreaCalc_1.Size = New System.Drawing.Size(90, 47)
        Me.flexAreaCalc_1.StyleInfo = resources.GetString("flexAreaCalc_1.StyleInfo")
        Me.flexAreaCalc_1.TabIndex = 515
        Me.flexAreaCalc_1.Visible = False
        '
        'lstDelRoom
        '
        Me.lstDelRoom.BackColor = System.Drawing.SystemColors.Window
        Me.lstDelRoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstDelRoom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstDelRoom.ItemHeight = 12
        Me.lstDelRoom.Location = New System.Drawing.Point(215, 53)
        Me.lstDelRoom.Name = "lstDelRoom"
        Me.lstDelRoom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstDelRoom.Size = New System.Drawing.Size(52, 16)
        Me.lstDelRoom.TabIndex = 93
        Me.lstDelRoom.Visible = False
        '
        'lblStatic6_1
        '
        Me.lblStatic6_1.AutoSize = True
        Me.lblStatic6_1.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic6_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic6_1.Location = New System.Drawing.Point(46, 31)
        Me.lblStatic6_1.Name = "lblStatic6_1"
        Me.lblStatic6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic6_1.Size = New System.Drawing.Size(86, 12)
        Me.lblStatic6_1.TabIndex = 84
        Me.lblStatic6_1.Text = "選択屋外フード："
        Me.lblStatic6_1.Visible = False
        '
        'lblStatic6_11
        '
        Me.lblStatic6_11.AutoSize = True
        Me.lblStatic6_11.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic6_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic6_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic6_11.Location = New System.Drawing.Point(138, 32)
        Me.lblStatic6_11.Name = "lblStatic6_11"
        Me.lblStatic6_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic6_11.Size = New System.Drawing.Size(51, 12)
        Me.lblStatic6_11.TabIndex = 96
        Me.lblStatic6_11.Text = "管理No.："
        Me.lblStatic6_11.Visible = False
        '
        'lstRoomHeigth
        '
        Me.lstRoomHeigth.BackColor = System.Drawing.SystemColors.Window
        Me.lstRoomHeigth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstRoomHeigth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstRoomHeigth.ItemHeight = 12
        Me.lstRoomHeigth.Location = New System.Drawing.Point(215, 20)
        Me.lstRoomHeigth.Name = "lstRoomHeigth"
        Me.lstRoomHeigth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstRoomHeigth.Size = New System.Drawing.Size(44, 16)
        Me.lstRoomHeigth.TabIndex = 87
        Me.lstRoomHeigth.Visible = False
        '
        'lstFloor
        '
        Me.lstFloor.BackColor = System.Drawing.SystemColors.Window
        Me.lstFloor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFloor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstFloor.ItemHeight = 12
        Me.lstFloor.Location = New System.Drawing.Point(165, 6)
        Me.lstFloor.Name = "lstFloor"
        Me.lstFloor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstFloor.Size = New System.Drawing.Size(44, 16)
        Me.lstFloor.TabIndex = 86
        Me.lstFloor.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.Black
        Me.cmdSave.Location = New System.Drawing.Point(606, 190)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 29)
        Me.cmdSave.TabIndex = 330
        Me.cmdSave.Text = "保存"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNext.ForeColor = System.Drawing.Color.Black
        Me.cmdNext.Location = New System.Drawing.Point(840, 190)
        Me.cmdNext.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(104, 29)
        Me.cmdNext.TabIndex = 0
        Me.cmdNext.Text = "次へ"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.Location = New System.Drawing.Point(721, 190)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(104, 29)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.Text = "戻る"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'stbMain
        '
        Me.stbMain.AutoSize = False
        Me.stbMain.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.stbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stbMainLabel_0})
        Me.stbMain.Location = New System.Drawing.Point(0, 664)
        Me.stbMain.Name = "stbMain"
        Me.stbMain.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.stbMain.Size = New System.Drawing.Size(952, 22)
        Me.stbMain.TabIndex = 321
        Me.stbMain.Text = "StatusStrip1"
        '
        'stbMainLabel_0
        '
        Me.stbMainLabel_0.Name = "stbMainLabel_0"
        Me.stbMainLabel_0.Size = New System.Drawing.Size(190, 17)
        Me.stbMainLabel_0.Text = "【物件情報】　物件情報を入力します。"
        '
        'cmdKikiCls
        '
        Me.cmdKikiCls.Location = New System.Drawing.Point(22, 41)
        Me.cmdKikiCls.Name = "cmdKikiCls"
        Me.cmdKikiCls.Size = New System.Drawing.Size(69, 34)
        Me.cmdKikiCls.TabIndex = 2
        Me.cmdKikiCls.Text = "機器クリア"
        Me.cmdKikiCls.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.cmdUnitSetQhi)
        Me.Panel3.Controls.Add(Me.flexKouseiPAC)
        Me.Panel3.Controls.Add(Me.flexKousei)
        Me.Panel3.Controls.Add(Me.flexOtherOrg)
        Me.Panel3.Controls.Add(Me.flexSelectOrg)
        Me.Panel3.Controls.Add(Me.panZyouji)
        Me.Panel3.Controls.Add(Me.pan_ApplyKbn)
        Me.Panel3.Controls.Add(Me.cmdUnitSet)
        Me.Panel3.Controls.Add(Me.lblPtn)
        Me.Panel3.Controls.Add(Me.lblStatic6_21)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.cmdAuto)
        Me.Panel3.Controls.Add(Me.cmdDelKiki)
        Me.Panel3.Controls.Add(Me.lblStatic6_13)
        Me.Panel3.Controls.Add(Me.lblStatic6_12)
        Me.Panel3.Controls.Add(Me.lblStatic6_10)
        Me.Panel3.Controls.Add(Me.lblStatic6_3)
        Me.Panel3.Controls.Add(Me.lblStatic6_0)
        Me.Panel3.Controls.Add(Me.lblStatic6_2)
        Me.Panel3.Controls.Add(Me.cmdKikiCls)
        Me.Panel3.Controls.Add(Me.cmdPlan)
        Me.Panel3.Controls.Add(Me.cmdKikiInit)
        Me.Panel3.Controls.Add(Me.cmdAddKiki)
        Me.Panel3.Controls.Add(Me.cmdHinban_0)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 53)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(952, 112)
        Me.Panel3.TabIndex = 325
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lstSWC)
        Me.Panel1.Controls.Add(Me.lstSW)
        Me.Panel1.Controls.Add(Me.cboSWC)
        Me.Panel1.Controls.Add(Me.cboSW)
        Me.Panel1.Controls.Add(Me.lblSWC)
        Me.Panel1.Controls.Add(Me.lblSW)
        Me.Panel1.Controls.Add(Me.txtRoomMat)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.cmdSWFlg)
        Me.Panel1.Location = New System.Drawing.Point(750, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 56)
        Me.Panel1.TabIndex = 376
        '
        'lstSWC
        '
        Me.lstSWC.FormattingEnabled = True
        Me.lstSWC.ItemHeight = 12
        Me.lstSWC.Location = New System.Drawing.Point(163, 17)
        Me.lstSWC.Name = "lstSWC"
        Me.lstSWC.Size = New System.Drawing.Size(27, 16)
        Me.lstSWC.TabIndex = 321
        Me.lstSWC.Visible = False
        '
        'lstSW
        '
        Me.lstSW.FormattingEnabled = True
        Me.lstSW.ItemHeight = 12
        Me.lstSW.Location = New System.Drawing.Point(164, 0)
        Me.lstSW.Name = "lstSW"
        Me.lstSW.Size = New System.Drawing.Size(27, 16)
        Me.lstSW.TabIndex = 320
        Me.lstSW.Visible = False
        '
        'cboSWC
        '
        Me.cboSWC.FormattingEnabled = True
        Me.cboSWC.Location = New System.Drawing.Point(80, 30)
        Me.cboSWC.Name = "cboSWC"
        Me.cboSWC.Size = New System.Drawing.Size(50, 20)
        Me.cboSWC.TabIndex = 319
        Me.cboSWC.Text = "なし"
        '
        'cboSW
        '
        Me.cboSW.FormattingEnabled = True
        Me.cboSW.Items.AddRange(New Object() {"両方あり", "両方なし", "常時のみあり", "局所のみあり"})
        Me.cboSW.Location = New System.Drawing.Point(80, 5)
        Me.cboSW.Name = "cboSW"
        Me.cboSW.Size = New System.Drawing.Size(90, 20)
        Me.cboSW.TabIndex = 318
        Me.cboSW.Text = "常時のみあり"
        '
        'lblSWC
        '
        Me.lblSWC.AutoSize = True
        Me.lblSWC.Location = New System.Drawing.Point(4, 33)
        Me.lblSWC.Name = "lblSWC"
        Me.lblSWC.Size = New System.Drawing.Size(68, 12)
        Me.lblSWC.TabIndex = 317
        Me.lblSWC.Text = "スイッチカバー"
        '
        'lblSW
        '
        Me.lblSW.AutoSize = True
        Me.lblSW.Location = New System.Drawing.Point(4, 8)
        Me.lblSW.Name = "lblSW"
        Me.lblSW.Size = New System.Drawing.Size(57, 12)
        Me.lblSW.TabIndex = 316
        Me.lblSW.Text = "ｽｲｯﾁ有無"
        '
        'txtRoomMat
        '
        Me.txtRoomMat.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRoomMat.Location = New System.Drawing.Point(565, 8)
        Me.txtRoomMat.Name = "txtRoomMat"
        Me.txtRoomMat.Size = New System.Drawing.Size(51, 22)
        Me.txtRoomMat.TabIndex = 312
        Me.txtRoomMat.Text = "2.5"
        Me.txtRoomMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRoomMat.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(529, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(30, 15)
        Me.Label4.TabIndex = 311
        Me.Label4.Text = "1畳"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(622, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(20, 13)
        Me.Label9.TabIndex = 310
        Me.Label9.Text = "㎡"
        Me.Label9.Visible = False
        '
        'cmdSWFlg
        '
        Me.cmdSWFlg.Location = New System.Drawing.Point(145, 32)
        Me.cmdSWFlg.Name = "cmdSWFlg"
        Me.cmdSWFlg.Size = New System.Drawing.Size(50, 20)
        Me.cmdSWFlg.TabIndex = 2
        Me.cmdSWFlg.TabStop = False
        Me.cmdSWFlg.Text = "反映"
        Me.cmdSWFlg.UseVisualStyleBackColor = True
        '
        'cmdUnitSetQhi
        '
        Me.cmdUnitSetQhi.Location = New System.Drawing.Point(259, 41)
        Me.cmdUnitSetQhi.Name = "cmdUnitSetQhi"
        Me.cmdUnitSetQhi.Size = New System.Drawing.Size(69, 34)
        Me.cmdUnitSetQhi.TabIndex = 5
        Me.cmdUnitSetQhi.Text = "一括変更(Q-hi)"
        Me.cmdUnitSetQhi.UseVisualStyleBackColor = True
        '
        'flexKouseiPAC
        '
        Me.flexKouseiPAC.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.flexKouseiPAC.Location = New System.Drawing.Point(874, 80)
        Me.flexKouseiPAC.Name = "flexKouseiPAC"
        Me.flexKouseiPAC.Rows.DefaultSize = 18
        Me.flexKouseiPAC.Size = New System.Drawing.Size(36, 17)
        Me.flexKouseiPAC.TabIndex = 375
        Me.flexKouseiPAC.Visible = False
        '
        'flexKousei
        '
        Me.flexKousei.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.flexKousei.Location = New System.Drawing.Point(872, 58)
        Me.flexKousei.Name = "flexKousei"
        Me.flexKousei.Rows.DefaultSize = 18
        Me.flexKousei.Size = New System.Drawing.Size(36, 17)
        Me.flexKousei.TabIndex = 374
        Me.flexKousei.Visible = False
        '
        'flexOtherOrg
        '
        Me.flexOtherOrg.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.flexOtherOrg.Location = New System.Drawing.Point(803, 80)
        Me.flexOtherOrg.Name = "flexOtherOrg"
        Me.flexOtherOrg.Rows.DefaultSize = 18
        Me.flexOtherOrg.Size = New System.Drawing.Size(36, 17)
        Me.flexOtherOrg.TabIndex = 373
        Me.flexOtherOrg.Visible = False
        '
        'flexSelectOrg
        '
        Me.flexSelectOrg.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.flexSelectOrg.Location = New System.Drawing.Point(796, 57)
        Me.flexSelectOrg.Name = "flexSelectOrg"
        Me.flexSelectOrg.Rows.DefaultSize = 18
        Me.flexSelectOrg.Size = New System.Drawing.Size(36, 17)
        Me.flexSelectOrg.TabIndex = 372
        Me.flexSelectOrg.Visible = False
        '
        'panZyouji
        '
        Me.panZyouji.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panZyouji.Controls.Add(Me.optZyouji_0)
        Me.panZyouji.Controls.Add(Me.optZyouji_1)
        Me.panZyouji.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.panZyouji.Location = New System.Drawing.Point(22, 80)
        Me.panZyouji.Name = "panZyouji"
        Me.panZyouji.Size = New System.Drawing.Size(200, 28)
        Me.panZyouji.TabIndex = 11
        '
        'optZyouji_0
        '
        Me.optZyouji_0.AutoSize = True
        Me.optZyouji_0.Checked = True
        Me.optZyouji_0.Location = New System.Drawing.Point(20, 5)
        Me.optZyouji_0.Name = "optZyouji_0"
        Me.optZyouji_0.Size = New System.Drawing.Size(77, 17)
        Me.optZyouji_0.TabIndex = 0
        Me.optZyouji_0.TabStop = True
        Me.optZyouji_0.Text = "常時換気"
        Me.optZyouji_0.UseVisualStyleBackColor = True
        '
        'optZyouji_1
        '
        Me.optZyouji_1.AutoSize = True
        Me.optZyouji_1.Location = New System.Drawing.Point(104, 5)
        Me.optZyouji_1.Name = "optZyouji_1"
        Me.optZyouji_1.Size = New System.Drawing.Size(77, 17)
        Me.optZyouji_1.TabIndex = 1
        Me.optZyouji_1.Text = "局所換気"
        Me.optZyouji_1.UseVisualStyleBackColor = True
        '
        'pan_ApplyKbn
        '
        Me.pan_ApplyKbn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_ApplyKbn.Controls.Add(Me.optApplyKbn_7)
        Me.pan_ApplyKbn.Controls.Add(Me.optApplyKbn_0)
        Me.pan_ApplyKbn.Controls.Add(Me.optApplyKbn_6)
        Me.pan_ApplyKbn.Controls.Add(Me.optApplyKbn_5)
        Me.pan_ApplyKbn.Controls.Add(Me.optApplyKbn_4)
        Me.pan_ApplyKbn.Controls.Add(Me.optApplyKbn_3)
        Me.pan_ApplyKbn.Controls.Add(Me.optApplyKbn_2)
        Me.pan_ApplyKbn.Controls.Add(Me.optApplyKbn_1)
        Me.pan_ApplyKbn.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pan_ApplyKbn.Location = New System.Drawing.Point(237, 80)
        Me.pan_ApplyKbn.Name = "pan_ApplyKbn"
        Me.pan_ApplyKbn.Size = New System.Drawing.Size(509, 28)
        Me.pan_ApplyKbn.TabIndex = 12
        '
        'optApplyKbn_7
        '
        Me.optApplyKbn_7.AutoSize = True
        Me.optApplyKbn_7.Enabled = False
        Me.optApplyKbn_7.Location = New System.Drawing.Point(80, 5)
        Me.optApplyKbn_7.Name = "optApplyKbn_7"
        Me.optApplyKbn_7.Size = New System.Drawing.Size(51, 17)
        Me.optApplyKbn_7.TabIndex = 1
        Me.optApplyKbn_7.Text = "個別"
        Me.optApplyKbn_7.UseVisualStyleBackColor = True
        '
        'optApplyKbn_0
        '
        Me.optApplyKbn_0.AutoSize = True
        Me.optApplyKbn_0.Checked = True
        Me.optApplyKbn_0.Location = New System.Drawing.Point(20, 5)
        Me.optApplyKbn_0.Name = "optApplyKbn_0"
        Me.optApplyKbn_0.Size = New System.Drawing.Size(48, 17)
        Me.optApplyKbn_0.TabIndex = 0
        Me.optApplyKbn_0.TabStop = True
        Me.optApplyKbn_0.Text = "全て"
        Me.optApplyKbn_0.UseVisualStyleBackColor = True
        '
        'optApplyKbn_6
        '
        Me.optApplyKbn_6.AutoSize = True
        Me.optApplyKbn_6.Enabled = False
        Me.optApplyKbn_6.Location = New System.Drawing.Point(440, 5)
        Me.optApplyKbn_6.Name = "optApplyKbn_6"
        Me.optApplyKbn_6.Size = New System.Drawing.Size(60, 17)
        Me.optApplyKbn_6.TabIndex = 7
        Me.optApplyKbn_6.Text = "共用６"
        Me.optApplyKbn_6.UseVisualStyleBackColor = True
        '
        'optApplyKbn_5
        '
        Me.optApplyKbn_5.AutoSize = True
        Me.optApplyKbn_5.Enabled = False
        Me.optApplyKbn_5.Location = New System.Drawing.Point(380, 5)
        Me.optApplyKbn_5.Name = "optApplyKbn_5"
        Me.optApplyKbn_5.Size = New System.Drawing.Size(58, 17)
        Me.optApplyKbn_5.TabIndex = 6
        Me.optApplyKbn_5.Text = "共用5"
        Me.optApplyKbn_5.UseVisualStyleBackColor = True
        '
        'optApplyKbn_4
        '
        Me.optApplyKbn_4.AutoSize = True
        Me.optApplyKbn_4.Enabled = False
        Me.optApplyKbn_4.Location = New System.Drawing.Point(320, 5)
        Me.optApplyKbn_4.Name = "optApplyKbn_4"
        Me.optApplyKbn_4.Size = New System.Drawing.Size(58, 17)
        Me.optApplyKbn_4.TabIndex = 5
        Me.optApplyKbn_4.Text = "共用4"
        Me.optApplyKbn_4.UseVisualStyleBackColor = True
        '
        'optApplyKbn_3
        '
        Me.optApplyKbn_3.AutoSize = True
        Me.optApplyKbn_3.Enabled = False
        Me.optApplyKbn_3.Location = New System.Drawing.Point(260, 5)
        Me.optApplyKbn_3.Name = "optApplyKbn_3"
        Me.optApplyKbn_3.Size = New System.Drawing.Size(58, 17)
        Me.optApplyKbn_3.TabIndex = 4
        Me.optApplyKbn_3.Text = "共用3"
        Me.optApplyKbn_3.UseVisualStyleBackColor = True
        '
        'optApplyKbn_2
        '
        Me.optApplyKbn_2.AutoSize = True
        Me.optApplyKbn_2.Enabled = False
        Me.optApplyKbn_2.Location = New System.Drawing.Point(200, 5)
        Me.optApplyKbn_2.Name = "optApplyKbn_2"
        Me.optApplyKbn_2.Size = New System.Drawing.Size(58, 17)
        Me.optApplyKbn_2.TabIndex = 3
        Me.optApplyKbn_2.Text = "共用2"
        Me.optApplyKbn_2.UseVisualStyleBackColor = True
        '
        'optApplyKbn_1
        '
        Me.optApplyKbn_1.AutoSize = True
        Me.optApplyKbn_1.Location = New System.Drawing.Point(140, 5)
        Me.optApplyKbn_1.Name = "optApplyKbn_1"
        Me.optApplyKbn_1.Size = New System.Drawing.Size(58, 17)
        Me.optApplyKbn_1.TabIndex = 2
        Me.optApplyKbn_1.Text = "共用1"
        Me.optApplyKbn_1.UseVisualStyleBackColor = True
        '
        'cmdUnitSet
        '
        Me.cmdUnitSet.Location = New System.Drawing.Point(180, 41)
        Me.cmdUnitSet.Name = "cmdUnitSet"
        Me.cmdUnitSet.Size = New System.Drawing.Size(69, 34)
        Me.cmdUnitSet.TabIndex = 4
        Me.cmdUnitSet.Text = "一括変更"
        Me.cmdUnitSet.UseVisualStyleBackColor = True
        '
        'lblPtn
        '
        Me.lblPtn.AutoSize = True
        Me.lblPtn.BackColor = System.Drawing.Color.Transparent
        Me.lblPtn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPtn.Location = New System.Drawing.Point(306, 11)
        Me.lblPtn.Name = "lblPtn"
        Me.lblPtn.Size = New System.Drawing.Size(23, 12)
        Me.lblPtn.TabIndex = 312
        Me.lblPtn.Text = "aaa"
        '
        'lblStatic6_21
        '
        Me.lblStatic6_21.AutoSize = True
        Me.lblStatic6_21.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic6_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic6_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic6_21.Location = New System.Drawing.Point(346, 24)
        Me.lblStatic6_21.Name = "lblStatic6_21"
        Me.lblStatic6_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic6_21.Size = New System.Drawing.Size(51, 12)
        Me.lblStatic6_21.TabIndex = 311
        Me.lblStatic6_21.Text = "管理No.："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(293, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 12)
        Me.Label1.TabIndex = 310
        Me.Label1.Text = "プラン名："
        '
        'cmdAuto
        '
        Me.cmdAuto.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdAuto.Location = New System.Drawing.Point(588, 7)
        Me.cmdAuto.Name = "cmdAuto"
        Me.cmdAuto.Size = New System.Drawing.Size(112, 37)
        Me.cmdAuto.TabIndex = 8
        Me.cmdAuto.Text = "再自動選定"
        Me.cmdAuto.UseVisualStyleBackColor = True
        '
        'cmdDelKiki
        '
        Me.cmdDelKiki.Location = New System.Drawing.Point(468, 41)
        Me.cmdDelKiki.Name = "cmdDelKiki"
        Me.cmdDelKiki.Size = New System.Drawing.Size(120, 34)
        Me.cmdDelKiki.TabIndex = 7
        Me.cmdDelKiki.Text = "追加した機器削除" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(選択行)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdDelKiki.UseVisualStyleBackColor = True
        '
        'lblStatic6_13
        '
        Me.lblStatic6_13.AutoSize = True
        Me.lblStatic6_13.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic6_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic6_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic6_13.Location = New System.Drawing.Point(67, 7)
        Me.lblStatic6_13.Name = "lblStatic6_13"
        Me.lblStatic6_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic6_13.Size = New System.Drawing.Size(51, 12)
        Me.lblStatic6_13.TabIndex = 98
        Me.lblStatic6_13.Text = "管理No.："
        '
        'lblStatic6_12
        '
        Me.lblStatic6_12.AutoSize = True
        Me.lblStatic6_12.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic6_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic6_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic6_12.Location = New System.Drawing.Point(66, 25)
        Me.lblStatic6_12.Name = "lblStatic6_12"
        Me.lblStatic6_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic6_12.Size = New System.Drawing.Size(51, 12)
        Me.lblStatic6_12.TabIndex = 97
        Me.lblStatic6_12.Text = "管理No.："
        '
        'lblStatic6_10
        '
        Me.lblStatic6_10.AutoSize = True
        Me.lblStatic6_10.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic6_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic6_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic6_10.Location = New System.Drawing.Point(192, 24)
        Me.lblStatic6_10.Name = "lblStatic6_10"
        Me.lblStatic6_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic6_10.Size = New System.Drawing.Size(91, 12)
        Me.lblStatic6_10.TabIndex = 95
        Me.lblStatic6_10.Text = "第一種 + 第三種"
        '
        'lblStatic6_3
        '
        Me.lblStatic6_3.AutoSize = True
        Me.lblStatic6_3.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic6_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic6_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic6_3.Location = New System.Drawing.Point(20, 7)
        Me.lblStatic6_3.Name = "lblStatic6_3"
        Me.lblStatic6_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic6_3.Size = New System.Drawing.Size(43, 12)
        Me.lblStatic6_3.TabIndex = 83
        Me.lblStatic6_3.Text = "地　域："
        '
        'lblStatic6_0
        '
        Me.lblStatic6_0.AutoSize = True
        Me.lblStatic6_0.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic6_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic6_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic6_0.Location = New System.Drawing.Point(130, 24)
        Me.lblStatic6_0.Name = "lblStatic6_0"
        Me.lblStatic6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic6_0.Size = New System.Drawing.Size(59, 12)
        Me.lblStatic6_0.TabIndex = 82
        Me.lblStatic6_0.Text = "換気種別："
        '
        'lblStatic6_2
        '
        Me.lblStatic6_2.AutoSize = True
        Me.lblStatic6_2.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic6_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic6_2.Location = New System.Drawing.Point(16, 24)
        Me.lblStatic6_2.Name = "lblStatic6_2"
        Me.lblStatic6_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic6_2.Size = New System.Drawing.Size(47, 12)
        Me.lblStatic6_2.TabIndex = 81
        Me.lblStatic6_2.Text = "周波数："
        '
        'fraKekka
        '
        Me.fraKekka.BackColor = System.Drawing.Color.Transparent
        Me.fraKekka.Controls.Add(Me.fraRASA)
        Me.fraKekka.Controls.Add(Me.panHanteiMode)
        Me.fraKekka.Controls.Add(Me.Label3)
        Me.fraKekka.Controls.Add(Me.cmdSave)
        Me.fraKekka.Controls.Add(Me.cmdExit)
        Me.fraKekka.Controls.Add(Me.cmdNext)
        Me.fraKekka.Controls.Add(Me.panHantei_0)
        Me.fraKekka.Controls.Add(Me.panHantei_1)
        Me.fraKekka.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fraKekka.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fraKekka.Location = New System.Drawing.Point(0, 444)
        Me.fraKekka.Name = "fraKekka"
        Me.fraKekka.Size = New System.Drawing.Size(952, 220)
        Me.fraKekka.TabIndex = 326
        Me.fraKekka.TabStop = False
        '
        'fraRASA
        '
        Me.fraRASA.Controls.Add(Me.lblRASA)
        Me.fraRASA.Controls.Add(Me.optRASA_1)
        Me.fraRASA.Controls.Add(Me.optRASA_0)
        Me.fraRASA.Location = New System.Drawing.Point(389, 9)
        Me.fraRASA.Name = "fraRASA"
        Me.fraRASA.Size = New System.Drawing.Size(252, 27)
        Me.fraRASA.TabIndex = 372
        '
        'panHanteiMode
        '
        Me.panHanteiMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panHanteiMode.Controls.Add(Me.optHanteiMode_1)
        Me.panHanteiMode.Controls.Add(Me.optHanteiMode_0)
        Me.panHanteiMode.Location = New System.Drawing.Point(165, 9)
        Me.panHanteiMode.Name = "panHanteiMode"
        Me.panHanteiMode.Size = New System.Drawing.Size(204, 28)
        Me.panHanteiMode.TabIndex = 371
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 15)
        Me.Label3.TabIndex = 370
        Me.Label3.Text = "＜共用換気 判定＞"
        '
        'panHantei_0
        '
        Me.panHantei_0.Controls.Add(Me.lblKankiMes_1)
        Me.panHantei_0.Controls.Add(Me.panKyouyou_5)
        Me.panHantei_0.Controls.Add(Me.panKyouyou_4)
        Me.panHantei_0.Controls.Add(Me.panKyouyou_3)
        Me.panHantei_0.Controls.Add(Me.panKyouyou_2)
        Me.panHantei_0.Controls.Add(Me.panKyouyou_1)
        Me.panHantei_0.Controls.Add(Me.panKyouyou_0)
        Me.panHantei_0.Location = New System.Drawing.Point(12, 42)
        Me.panHantei_0.Name = "panHantei_0"
        Me.panHantei_0.Size = New System.Drawing.Size(938, 150)
        Me.panHantei_0.TabIndex = 59
        '
        'lblKankiMes_1
        '
        Me.lblKankiMes_1.AutoSize = True
        Me.lblKankiMes_1.BackColor = System.Drawing.Color.Transparent
        Me.lblKankiMes_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKankiMes_1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKankiMes_1.ForeColor = System.Drawing.Color.Red
        Me.lblKankiMes_1.Location = New System.Drawing.Point(727, 4)
        Me.lblKankiMes_1.Name = "lblKankiMes_1"
        Me.lblKankiMes_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKankiMes_1.Size = New System.Drawing.Size(193, 15)
        Me.lblKankiMes_1.TabIndex = 51
        Me.lblKankiMes_1.Text = "15%増：0.575回/ｈ以上で適合"
        Me.lblKankiMes_1.Visible = False
        '
        'panKyouyou_5
        '
        Me.panKyouyou_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKyouyou_5.Controls.Add(Me.lblHantei3_5)
        Me.panKyouyou_5.Controls.Add(Me.lblHantei2_5)
        Me.panKyouyou_5.Controls.Add(Me.lblTitle4_5)
        Me.panKyouyou_5.Controls.Add(Me.lblTitle2_5)
        Me.panKyouyou_5.Controls.Add(Me.lblHantei1_5)
        Me.panKyouyou_5.Controls.Add(Me.lblTitle3_5)
        Me.panKyouyou_5.Controls.Add(Me.lblTitle1_5)
        Me.panKyouyou_5.Controls.Add(Me.lblTitle_5)
        Me.panKyouyou_5.Location = New System.Drawing.Point(781, 25)
        Me.panKyouyou_5.Name = "panKyouyou_5"
        Me.panKyouyou_5.Size = New System.Drawing.Size(150, 119)
        Me.panKyouyou_5.TabIndex = 5
        '
        'lblHantei3_5
        '
        Me.lblHantei3_5.AutoSize = True
        Me.lblHantei3_5.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei3_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei3_5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei3_5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblHantei3_5.Location = New System.Drawing.Point(45, 55)
        Me.lblHantei3_5.Name = "lblHantei3_5"
        Me.lblHantei3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei3_5.Size = New System.Drawing.Size(59, 16)
        Me.lblHantei3_5.TabIndex = 60
        Me.lblHantei3_5.Text = "未使用"
        Me.lblHantei3_5.Visible = False
        '
        'lblHantei2_5
        '
        Me.lblHantei2_5.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei2_5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei2_5.Location = New System.Drawing.Point(80, 76)
        Me.lblHantei2_5.Name = "lblHantei2_5"
        Me.lblHantei2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei2_5.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei2_5.TabIndex = 59
        Me.lblHantei2_5.Text = "不適合"
        Me.lblHantei2_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle4_5
        '
        Me.lblTitle4_5.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle4_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle4_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle4_5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle4_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle4_5.Location = New System.Drawing.Point(80, 56)
        Me.lblTitle4_5.Name = "lblTitle4_5"
        Me.lblTitle4_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle4_5.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle4_5.TabIndex = 58
        Me.lblTitle4_5.Text = "判定"
        Me.lblTitle4_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle2_5
        '
        Me.lblTitle2_5.AutoSize = True
        Me.lblTitle2_5.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle2_5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle2_5.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle2_5.Location = New System.Drawing.Point(75, 38)
        Me.lblTitle2_5.Name = "lblTitle2_5"
        Me.lblTitle2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle2_5.Size = New System.Drawing.Size(73, 13)
        Me.lblTitle2_5.TabIndex = 52
        Me.lblTitle2_5.Text = "【換気回数】"
        '
        'lblHantei1_5
        '
        Me.lblHantei1_5.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei1_5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei1_5.Location = New System.Drawing.Point(6, 76)
        Me.lblHantei1_5.Name = "lblHantei1_5"
        Me.lblHantei1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei1_5.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei1_5.TabIndex = 57
        Me.lblHantei1_5.Text = "適合"
        Me.lblHantei1_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle3_5
        '
        Me.lblTitle3_5.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle3_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle3_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle3_5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle3_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle3_5.Location = New System.Drawing.Point(6, 56)
        Me.lblTitle3_5.Name = "lblTitle3_5"
        Me.lblTitle3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle3_5.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle3_5.TabIndex = 56
        Me.lblTitle3_5.Text = "判定"
        Me.lblTitle3_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle1_5
        '
        Me.lblTitle1_5.AutoSize = True
        Me.lblTitle1_5.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle1_5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle1_5.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle1_5.Location = New System.Drawing.Point(6, 38)
        Me.lblTitle1_5.Name = "lblTitle1_5"
        Me.lblTitle1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle1_5.Size = New System.Drawing.Size(60, 13)
        Me.lblTitle1_5.TabIndex = 39
        Me.lblTitle1_5.Text = "【換気量】"
        '
        'lblTitle_5
        '
        Me.lblTitle_5.AutoSize = True
        Me.lblTitle_5.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle_5.Name = "lblTitle_5"
        Me.lblTitle_5.Size = New System.Drawing.Size(58, 15)
        Me.lblTitle_5.TabIndex = 0
        Me.lblTitle_5.Text = "共用６"
        '
        'panKyouyou_4
        '
        Me.panKyouyou_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKyouyou_4.Controls.Add(Me.lblHantei3_4)
        Me.panKyouyou_4.Controls.Add(Me.lblHantei2_4)
        Me.panKyouyou_4.Controls.Add(Me.lblTitle4_4)
        Me.panKyouyou_4.Controls.Add(Me.lblTitle2_4)
        Me.panKyouyou_4.Controls.Add(Me.lblHantei1_4)
        Me.panKyouyou_4.Controls.Add(Me.lblTitle3_4)
        Me.panKyouyou_4.Controls.Add(Me.lblTitle1_4)
        Me.panKyouyou_4.Controls.Add(Me.lblTitle_4)
        Me.panKyouyou_4.Location = New System.Drawing.Point(626, 25)
        Me.panKyouyou_4.Name = "panKyouyou_4"
        Me.panKyouyou_4.Size = New System.Drawing.Size(150, 119)
        Me.panKyouyou_4.TabIndex = 4
        '
        'lblHantei3_4
        '
        Me.lblHantei3_4.AutoSize = True
        Me.lblHantei3_4.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei3_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei3_4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei3_4.ForeColor = System.Drawing.Color.Red
        Me.lblHantei3_4.Location = New System.Drawing.Point(45, 55)
        Me.lblHantei3_4.Name = "lblHantei3_4"
        Me.lblHantei3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei3_4.Size = New System.Drawing.Size(59, 16)
        Me.lblHantei3_4.TabIndex = 60
        Me.lblHantei3_4.Text = "未使用"
        Me.lblHantei3_4.Visible = False
        '
        'lblHantei2_4
        '
        Me.lblHantei2_4.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei2_4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei2_4.Location = New System.Drawing.Point(80, 76)
        Me.lblHantei2_4.Name = "lblHantei2_4"
        Me.lblHantei2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei2_4.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei2_4.TabIndex = 59
        Me.lblHantei2_4.Text = "適合"
        Me.lblHantei2_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle4_4
        '
        Me.lblTitle4_4.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle4_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle4_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle4_4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle4_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle4_4.Location = New System.Drawing.Point(80, 56)
        Me.lblTitle4_4.Name = "lblTitle4_4"
        Me.lblTitle4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle4_4.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle4_4.TabIndex = 58
        Me.lblTitle4_4.Text = "判定"
        Me.lblTitle4_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle2_4
        '
        Me.lblTitle2_4.AutoSize = True
        Me.lblTitle2_4.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle2_4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle2_4.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle2_4.Location = New System.Drawing.Point(75, 38)
        Me.lblTitle2_4.Name = "lblTitle2_4"
        Me.lblTitle2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle2_4.Size = New System.Drawing.Size(73, 13)
        Me.lblTitle2_4.TabIndex = 52
        Me.lblTitle2_4.Text = "【換気回数】"
        '
        'lblHantei1_4
        '
        Me.lblHantei1_4.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei1_4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei1_4.Location = New System.Drawing.Point(6, 76)
        Me.lblHantei1_4.Name = "lblHantei1_4"
        Me.lblHantei1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei1_4.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei1_4.TabIndex = 57
        Me.lblHantei1_4.Text = "適合"
        Me.lblHantei1_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle3_4
        '
        Me.lblTitle3_4.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle3_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle3_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle3_4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle3_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle3_4.Location = New System.Drawing.Point(6, 56)
        Me.lblTitle3_4.Name = "lblTitle3_4"
        Me.lblTitle3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle3_4.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle3_4.TabIndex = 56
        Me.lblTitle3_4.Text = "判定"
        Me.lblTitle3_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle1_4
        '
        Me.lblTitle1_4.AutoSize = True
        Me.lblTitle1_4.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle1_4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle1_4.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle1_4.Location = New System.Drawing.Point(6, 38)
        Me.lblTitle1_4.Name = "lblTitle1_4"
        Me.lblTitle1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle1_4.Size = New System.Drawing.Size(60, 13)
        Me.lblTitle1_4.TabIndex = 39
        Me.lblTitle1_4.Text = "【換気量】"
        '
        'lblTitle_4
        '
        Me.lblTitle_4.AutoSize = True
        Me.lblTitle_4.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle_4.Name = "lblTitle_4"
        Me.lblTitle_4.Size = New System.Drawing.Size(58, 15)
        Me.lblTitle_4.TabIndex = 0
        Me.lblTitle_4.Text = "共用５"
        '
        'panKyouyou_3
        '
        Me.panKyouyou_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKyouyou_3.Controls.Add(Me.lblHantei3_3)
        Me.panKyouyou_3.Controls.Add(Me.lblHantei2_3)
        Me.panKyouyou_3.Controls.Add(Me.lblTitle4_3)
        Me.panKyouyou_3.Controls.Add(Me.lblTitle2_3)
        Me.panKyouyou_3.Controls.Add(Me.lblHantei1_3)
        Me.panKyouyou_3.Controls.Add(Me.lblTitle3_3)
        Me.panKyouyou_3.Controls.Add(Me.lblTitle1_3)
        Me.panKyouyou_3.Controls.Add(Me.lblTitle_3)
        Me.panKyouyou_3.Location = New System.Drawing.Point(471, 25)
        Me.panKyouyou_3.Name = "panKyouyou_3"
        Me.panKyouyou_3.Size = New System.Drawing.Size(150, 119)
        Me.panKyouyou_3.TabIndex = 3
        '
        'lblHantei3_3
        '
        Me.lblHantei3_3.AutoSize = True
        Me.lblHantei3_3.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei3_3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei3_3.ForeColor = System.Drawing.Color.Red
        Me.lblHantei3_3.Location = New System.Drawing.Point(45, 55)
        Me.lblHantei3_3.Name = "lblHantei3_3"
        Me.lblHantei3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei3_3.Size = New System.Drawing.Size(59, 16)
        Me.lblHantei3_3.TabIndex = 60
        Me.lblHantei3_3.Text = "未使用"
        Me.lblHantei3_3.Visible = False
        '
        'lblHantei2_3
        '
        Me.lblHantei2_3.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei2_3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei2_3.Location = New System.Drawing.Point(80, 76)
        Me.lblHantei2_3.Name = "lblHantei2_3"
        Me.lblHantei2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei2_3.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei2_3.TabIndex = 59
        Me.lblHantei2_3.Text = "適合"
        Me.lblHantei2_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle4_3
        '
        Me.lblTitle4_3.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle4_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle4_3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle4_3.Location = New System.Drawing.Point(80, 56)
        Me.lblTitle4_3.Name = "lblTitle4_3"
        Me.lblTitle4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle4_3.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle4_3.TabIndex = 58
        Me.lblTitle4_3.Text = "判定"
        Me.lblTitle4_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle2_3
        '
        Me.lblTitle2_3.AutoSize = True
        Me.lblTitle2_3.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle2_3.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle2_3.Location = New System.Drawing.Point(75, 38)
        Me.lblTitle2_3.Name = "lblTitle2_3"
        Me.lblTitle2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle2_3.Size = New System.Drawing.Size(73, 13)
        Me.lblTitle2_3.TabIndex = 52
        Me.lblTitle2_3.Text = "【換気回数】"
        '
        'lblHantei1_3
        '
        Me.lblHantei1_3.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei1_3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei1_3.Location = New System.Drawing.Point(6, 76)
        Me.lblHantei1_3.Name = "lblHantei1_3"
        Me.lblHantei1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei1_3.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei1_3.TabIndex = 57
        Me.lblHantei1_3.Text = "適合"
        Me.lblHantei1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle3_3
        '
        Me.lblTitle3_3.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle3_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle3_3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle3_3.Location = New System.Drawing.Point(6, 56)
        Me.lblTitle3_3.Name = "lblTitle3_3"
        Me.lblTitle3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle3_3.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle3_3.TabIndex = 56
        Me.lblTitle3_3.Text = "判定"
        Me.lblTitle3_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle1_3
        '
        Me.lblTitle1_3.AutoSize = True
        Me.lblTitle1_3.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle1_3.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle1_3.Location = New System.Drawing.Point(6, 38)
        Me.lblTitle1_3.Name = "lblTitle1_3"
        Me.lblTitle1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle1_3.Size = New System.Drawing.Size(60, 13)
        Me.lblTitle1_3.TabIndex = 39
        Me.lblTitle1_3.Text = "【換気量】"
        '
        'lblTitle_3
        '
        Me.lblTitle_3.AutoSize = True
        Me.lblTitle_3.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle_3.Name = "lblTitle_3"
        Me.lblTitle_3.Size = New System.Drawing.Size(58, 15)
        Me.lblTitle_3.TabIndex = 0
        Me.lblTitle_3.Text = "共用４"
        '
        'panKyouyou_2
        '
        Me.panKyouyou_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKyouyou_2.Controls.Add(Me.lblHantei3_2)
        Me.panKyouyou_2.Controls.Add(Me.lblHantei2_2)
        Me.panKyouyou_2.Controls.Add(Me.lblTitle4_2)
        Me.panKyouyou_2.Controls.Add(Me.lblTitle2_2)
        Me.panKyouyou_2.Controls.Add(Me.lblHantei1_2)
        Me.panKyouyou_2.Controls.Add(Me.lblTitle3_2)
        Me.panKyouyou_2.Controls.Add(Me.lblTitle1_2)
        Me.panKyouyou_2.Controls.Add(Me.lblTitle_2)
        Me.panKyouyou_2.Location = New System.Drawing.Point(316, 25)
        Me.panKyouyou_2.Name = "panKyouyou_2"
        Me.panKyouyou_2.Size = New System.Drawing.Size(150, 119)
        Me.panKyouyou_2.TabIndex = 2
        '
        'lblHantei3_2
        '
        Me.lblHantei3_2.AutoSize = True
        Me.lblHantei3_2.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei3_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei3_2.ForeColor = System.Drawing.Color.Red
        Me.lblHantei3_2.Location = New System.Drawing.Point(45, 55)
        Me.lblHantei3_2.Name = "lblHantei3_2"
        Me.lblHantei3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei3_2.Size = New System.Drawing.Size(59, 16)
        Me.lblHantei3_2.TabIndex = 60
        Me.lblHantei3_2.Text = "未使用"
        Me.lblHantei3_2.Visible = False
        '
        'lblHantei2_2
        '
        Me.lblHantei2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei2_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei2_2.Location = New System.Drawing.Point(80, 76)
        Me.lblHantei2_2.Name = "lblHantei2_2"
        Me.lblHantei2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei2_2.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei2_2.TabIndex = 59
        Me.lblHantei2_2.Text = "適合"
        Me.lblHantei2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle4_2
        '
        Me.lblTitle4_2.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle4_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle4_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle4_2.Location = New System.Drawing.Point(80, 56)
        Me.lblTitle4_2.Name = "lblTitle4_2"
        Me.lblTitle4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle4_2.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle4_2.TabIndex = 58
        Me.lblTitle4_2.Text = "判定"
        Me.lblTitle4_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle2_2
        '
        Me.lblTitle2_2.AutoSize = True
        Me.lblTitle2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle2_2.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle2_2.Location = New System.Drawing.Point(75, 38)
        Me.lblTitle2_2.Name = "lblTitle2_2"
        Me.lblTitle2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle2_2.Size = New System.Drawing.Size(73, 13)
        Me.lblTitle2_2.TabIndex = 52
        Me.lblTitle2_2.Text = "【換気回数】"
        '
        'lblHantei1_2
        '
        Me.lblHantei1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei1_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei1_2.Location = New System.Drawing.Point(6, 76)
        Me.lblHantei1_2.Name = "lblHantei1_2"
        Me.lblHantei1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei1_2.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei1_2.TabIndex = 57
        Me.lblHantei1_2.Text = "適合"
        Me.lblHantei1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle3_2
        '
        Me.lblTitle3_2.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle3_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle3_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle3_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle3_2.Location = New System.Drawing.Point(6, 56)
        Me.lblTitle3_2.Name = "lblTitle3_2"
        Me.lblTitle3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle3_2.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle3_2.TabIndex = 56
        Me.lblTitle3_2.Text = "判定"
        Me.lblTitle3_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle1_2
        '
        Me.lblTitle1_2.AutoSize = True
        Me.lblTitle1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle1_2.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle1_2.Location = New System.Drawing.Point(6, 38)
        Me.lblTitle1_2.Name = "lblTitle1_2"
        Me.lblTitle1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle1_2.Size = New System.Drawing.Size(60, 13)
        Me.lblTitle1_2.TabIndex = 39
        Me.lblTitle1_2.Text = "【換気量】"
        '
        'lblTitle_2
        '
        Me.lblTitle_2.AutoSize = True
        Me.lblTitle_2.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle_2.Name = "lblTitle_2"
        Me.lblTitle_2.Size = New System.Drawing.Size(58, 15)
        Me.lblTitle_2.TabIndex = 0
        Me.lblTitle_2.Text = "共用３"
        '
        'panKyouyou_1
        '
        Me.panKyouyou_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKyouyou_1.Controls.Add(Me.lblHantei3_1)
        Me.panKyouyou_1.Controls.Add(Me.lblHantei2_1)
        Me.panKyouyou_1.Controls.Add(Me.lblTitle4_1)
        Me.panKyouyou_1.Controls.Add(Me.lblTitle2_1)
        Me.panKyouyou_1.Controls.Add(Me.lblHantei1_1)
        Me.panKyouyou_1.Controls.Add(Me.lblTitle3_1)
        Me.panKyouyou_1.Controls.Add(Me.lblTitle1_1)
        Me.panKyouyou_1.Controls.Add(Me.lblTitle_1)
        Me.panKyouyou_1.Location = New System.Drawing.Point(161, 25)
        Me.panKyouyou_1.Name = "panKyouyou_1"
        Me.panKyouyou_1.Size = New System.Drawing.Size(150, 119)
        Me.panKyouyou_1.TabIndex = 1
        '
        'lblHantei3_1
        '
        Me.lblHantei3_1.AutoSize = True
        Me.lblHantei3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei3_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei3_1.ForeColor = System.Drawing.Color.Red
        Me.lblHantei3_1.Location = New System.Drawing.Point(45, 55)
        Me.lblHantei3_1.Name = "lblHantei3_1"
        Me.lblHantei3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei3_1.Size = New System.Drawing.Size(59, 16)
        Me.lblHantei3_1.TabIndex = 60
        Me.lblHantei3_1.Text = "未使用"
        Me.lblHantei3_1.Visible = False
        '
        'lblHantei2_1
        '
        Me.lblHantei2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei2_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei2_1.Location = New System.Drawing.Point(80, 76)
        Me.lblHantei2_1.Name = "lblHantei2_1"
        Me.lblHantei2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei2_1.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei2_1.TabIndex = 59
        Me.lblHantei2_1.Text = "適合"
        Me.lblHantei2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle4_1
        '
        Me.lblTitle4_1.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle4_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle4_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle4_1.Location = New System.Drawing.Point(80, 56)
        Me.lblTitle4_1.Name = "lblTitle4_1"
        Me.lblTitle4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle4_1.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle4_1.TabIndex = 58
        Me.lblTitle4_1.Text = "判定"
        Me.lblTitle4_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle2_1
        '
        Me.lblTitle2_1.AutoSize = True
        Me.lblTitle2_1.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle2_1.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle2_1.Location = New System.Drawing.Point(75, 38)
        Me.lblTitle2_1.Name = "lblTitle2_1"
        Me.lblTitle2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle2_1.Size = New System.Drawing.Size(73, 13)
        Me.lblTitle2_1.TabIndex = 52
        Me.lblTitle2_1.Text = "【換気回数】"
        '
        'lblHantei1_1
        '
        Me.lblHantei1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei1_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei1_1.Location = New System.Drawing.Point(6, 76)
        Me.lblHantei1_1.Name = "lblHantei1_1"
        Me.lblHantei1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei1_1.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei1_1.TabIndex = 57
        Me.lblHantei1_1.Text = "適合"
        Me.lblHantei1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle3_1
        '
        Me.lblTitle3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle3_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle3_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle3_1.Location = New System.Drawing.Point(6, 56)
        Me.lblTitle3_1.Name = "lblTitle3_1"
        Me.lblTitle3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle3_1.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle3_1.TabIndex = 56
        Me.lblTitle3_1.Text = "判定"
        Me.lblTitle3_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle1_1
        '
        Me.lblTitle1_1.AutoSize = True
        Me.lblTitle1_1.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle1_1.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle1_1.Location = New System.Drawing.Point(6, 38)
        Me.lblTitle1_1.Name = "lblTitle1_1"
        Me.lblTitle1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle1_1.Size = New System.Drawing.Size(60, 13)
        Me.lblTitle1_1.TabIndex = 39
        Me.lblTitle1_1.Text = "【換気量】"
        '
        'lblTitle_1
        '
        Me.lblTitle_1.AutoSize = True
        Me.lblTitle_1.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle_1.Name = "lblTitle_1"
        Me.lblTitle_1.Size = New System.Drawing.Size(58, 15)
        Me.lblTitle_1.TabIndex = 0
        Me.lblTitle_1.Text = "共用２"
        '
        'panKyouyou_0
        '
        Me.panKyouyou_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKyouyou_0.Controls.Add(Me.lblHantei3_0)
        Me.panKyouyou_0.Controls.Add(Me.lblHantei2_0)
        Me.panKyouyou_0.Controls.Add(Me.lblTitle4_0)
        Me.panKyouyou_0.Controls.Add(Me.lblTitle2_0)
        Me.panKyouyou_0.Controls.Add(Me.lblHantei1_0)
        Me.panKyouyou_0.Controls.Add(Me.lblTitle3_0)
        Me.panKyouyou_0.Controls.Add(Me.lblTitle1_0)
        Me.panKyouyou_0.Controls.Add(Me.lblTitle_0)
        Me.panKyouyou_0.Location = New System.Drawing.Point(6, 25)
        Me.panKyouyou_0.Name = "panKyouyou_0"
        Me.panKyouyou_0.Size = New System.Drawing.Size(150, 119)
        Me.panKyouyou_0.TabIndex = 0
        '
        'lblHantei3_0
        '
        Me.lblHantei3_0.AutoSize = True
        Me.lblHantei3_0.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei3_0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei3_0.ForeColor = System.Drawing.Color.Red
        Me.lblHantei3_0.Location = New System.Drawing.Point(45, 55)
        Me.lblHantei3_0.Name = "lblHantei3_0"
        Me.lblHantei3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei3_0.Size = New System.Drawing.Size(59, 16)
        Me.lblHantei3_0.TabIndex = 60
        Me.lblHantei3_0.Text = "未使用"
        Me.lblHantei3_0.Visible = False
        '
        'lblHantei2_0
        '
        Me.lblHantei2_0.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei2_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei2_0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei2_0.Location = New System.Drawing.Point(80, 76)
        Me.lblHantei2_0.Name = "lblHantei2_0"
        Me.lblHantei2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei2_0.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei2_0.TabIndex = 59
        Me.lblHantei2_0.Text = "適合"
        Me.lblHantei2_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle4_0
        '
        Me.lblTitle4_0.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle4_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle4_0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle4_0.Location = New System.Drawing.Point(80, 56)
        Me.lblTitle4_0.Name = "lblTitle4_0"
        Me.lblTitle4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle4_0.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle4_0.TabIndex = 58
        Me.lblTitle4_0.Text = "判定"
        Me.lblTitle4_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle2_0
        '
        Me.lblTitle2_0.AutoSize = True
        Me.lblTitle2_0.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle2_0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle2_0.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle2_0.Location = New System.Drawing.Point(75, 38)
        Me.lblTitle2_0.Name = "lblTitle2_0"
        Me.lblTitle2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle2_0.Size = New System.Drawing.Size(73, 13)
        Me.lblTitle2_0.TabIndex = 52
        Me.lblTitle2_0.Text = "【換気回数】"
        '
        'lblHantei1_0
        '
        Me.lblHantei1_0.BackColor = System.Drawing.Color.Transparent
        Me.lblHantei1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHantei1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHantei1_0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHantei1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHantei1_0.Location = New System.Drawing.Point(6, 76)
        Me.lblHantei1_0.Name = "lblHantei1_0"
        Me.lblHantei1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHantei1_0.Size = New System.Drawing.Size(60, 30)
        Me.lblHantei1_0.TabIndex = 57
        Me.lblHantei1_0.Text = "適合"
        Me.lblHantei1_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle3_0
        '
        Me.lblTitle3_0.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle3_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle3_0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle3_0.Location = New System.Drawing.Point(6, 56)
        Me.lblTitle3_0.Name = "lblTitle3_0"
        Me.lblTitle3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle3_0.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle3_0.TabIndex = 56
        Me.lblTitle3_0.Text = "判定"
        Me.lblTitle3_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle1_0
        '
        Me.lblTitle1_0.AutoSize = True
        Me.lblTitle1_0.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle1_0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle1_0.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle1_0.Location = New System.Drawing.Point(6, 38)
        Me.lblTitle1_0.Name = "lblTitle1_0"
        Me.lblTitle1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle1_0.Size = New System.Drawing.Size(60, 13)
        Me.lblTitle1_0.TabIndex = 39
        Me.lblTitle1_0.Text = "【換気量】"
        '
        'lblTitle_0
        '
        Me.lblTitle_0.AutoSize = True
        Me.lblTitle_0.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle_0.Name = "lblTitle_0"
        Me.lblTitle_0.Size = New System.Drawing.Size(58, 15)
        Me.lblTitle_0.TabIndex = 0
        Me.lblTitle_0.Text = "共用１"
        '
        'panHantei_1
        '
        Me.panHantei_1.BackColor = System.Drawing.Color.Transparent
        Me.panHantei_1.Controls.Add(Me.lblKyouyou)
        Me.panHantei_1.Controls.Add(Me.lblKanki_2)
        Me.panHantei_1.Controls.Add(Me.Label7)
        Me.panHantei_1.Controls.Add(Me.lblKanki_0)
        Me.panHantei_1.Controls.Add(Me.lblKanki_1)
        Me.panHantei_1.Controls.Add(Me.lblKekka_0)
        Me.panHantei_1.Controls.Add(Me.Label6)
        Me.panHantei_1.Controls.Add(Me.lblKekka_1)
        Me.panHantei_1.Controls.Add(Me.lblKekka_2)
        Me.panHantei_1.Controls.Add(Me.Label8)
        Me.panHantei_1.Controls.Add(Me.lblTekigou_0)
        Me.panHantei_1.Controls.Add(Me.Label2)
        Me.panHantei_1.Controls.Add(Me.lblVC_0)
        Me.panHantei_1.Controls.Add(Me.lblKankiMes)
        Me.panHantei_1.Controls.Add(Me.lblVC_1)
        Me.panHantei_1.Controls.Add(Me.lblTekigou_1)
        Me.panHantei_1.Controls.Add(Me.lblKanki_4)
        Me.panHantei_1.Controls.Add(Me.lblVC_3)
        Me.panHantei_1.Controls.Add(Me.lblKanki_3)
        Me.panHantei_1.Controls.Add(Me.lblVC_2)
        Me.panHantei_1.Controls.Add(Me.lblKanki_5)
        Me.panHantei_1.Controls.Add(Me.lblKekka_5)
        Me.panHantei_1.Controls.Add(Me.lblKekka_3)
        Me.panHantei_1.Controls.Add(Me.lblKekka_4)
        Me.panHantei_1.Controls.Add(Me.lblComment)
        Me.panHantei_1.Location = New System.Drawing.Point(6, 42)
        Me.panHantei_1.Name = "panHantei_1"
        Me.panHantei_1.Size = New System.Drawing.Size(938, 150)
        Me.panHantei_1.TabIndex = 333
        Me.panHantei_1.Visible = False
        '
        'lblKyouyou
        '
        Me.lblKyouyou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKyouyou.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKyouyou.Location = New System.Drawing.Point(24, 47)
        Me.lblKyouyou.Name = "lblKyouyou"
        Me.lblKyouyou.Size = New System.Drawing.Size(90, 64)
        Me.lblKyouyou.TabIndex = 58
        Me.lblKyouyou.Text = "判定表示" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "共用１"
        Me.lblKyouyou.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panItiran
        '
        Me.panItiran.BackColor = System.Drawing.Color.Transparent
        Me.panItiran.Controls.Add(Me.fraMess)
        Me.panItiran.Controls.Add(Me.flexOther)
        Me.panItiran.Controls.Add(Me.flexSelect)
        Me.panItiran.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panItiran.Location = New System.Drawing.Point(0, 165)
        Me.panItiran.Name = "panItiran"
        Me.panItiran.Size = New System.Drawing.Size(952, 279)
        Me.panItiran.TabIndex = 333
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.BackStoneLight
        Me.ClientSize = New System.Drawing.Size(952, 686)
        Me.Controls.Add(Me.panItiran)
        Me.Controls.Add(Me.panWork)
        Me.Controls.Add(Me.fraKekka)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.stbMain)
        Me.Controls.Add(Me.tlsMenu)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "機器設定"
        CType(Me.flexOther, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraMess.ResumeLayout(False)
        CType(Me.flexSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPQ_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexHinban, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexZumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexAuto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlsMenu.ResumeLayout(False)
        Me.tlsMenu.PerformLayout()
        Me.panWork.ResumeLayout(False)
        Me.panWork.PerformLayout()
        CType(Me.flexAreaCalc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexAreaCalc_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexPQPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexAreaCalc_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexAreaCalc_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexAreaCalc_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexAreaCalc_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexAreaCalc_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stbMain.ResumeLayout(False)
        Me.stbMain.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.flexKouseiPAC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexKousei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexOtherOrg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexSelectOrg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panZyouji.ResumeLayout(False)
        Me.panZyouji.PerformLayout()
        Me.pan_ApplyKbn.ResumeLayout(False)
        Me.pan_ApplyKbn.PerformLayout()
        Me.fraKekka.ResumeLayout(False)
        Me.fraKekka.PerformLayout()
        Me.fraRASA.ResumeLayout(False)
        Me.fraRASA.PerformLayout()
        Me.panHanteiMode.ResumeLayout(False)
        Me.panHantei_0.ResumeLayout(False)
        Me.panHantei_0.PerformLayout()
        Me.panKyouyou_5.ResumeLayout(False)
        Me.panKyouyou_5.PerformLayout()
        Me.panKyouyou_4.ResumeLayout(False)
        Me.panKyouyou_4.PerformLayout()
        Me.panKyouyou_3.ResumeLayout(False)
        Me.panKyouyou_3.PerformLayout()
        Me.panKyouyou_2.ResumeLayout(False)
        Me.panKyouyou_2.PerformLayout()
        Me.panKyouyou_1.ResumeLayout(False)
        Me.panKyouyou_1.PerformLayout()
        Me.panKyouyou_0.ResumeLayout(False)
        Me.panKyouyou_0.PerformLayout()
        Me.panHantei_1.ResumeLayout(False)
        Me.panHantei_1.PerformLayout()
        Me.panItiran.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 'Windows フォーム デザイナで生成されたコード 
End Class
