Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.プラン作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.新規ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.修正ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.印刷ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.補助機能ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.初期ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.部屋名設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.stbMain = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.picPageSyoki = New System.Windows.Forms.Panel
        Me.cmdSP_Init = New System.Windows.Forms.Button
        Me.cmdEULA = New System.Windows.Forms.Button
        Me.lblAcro = New System.Windows.Forms.Label
        Me.gboxMenu = New System.Windows.Forms.Panel
        Me.panDoc = New System.Windows.Forms.Panel
        Me.cmdHelp_2 = New System.Windows.Forms.Button
        Me.cmdHelp_3 = New System.Windows.Forms.Button
        Me.cmdHelp_1 = New System.Windows.Forms.Button
        Me.cmdHelp_0 = New System.Windows.Forms.Button
        Me.flexNotes = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.cmdDataIn = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.fraNotsRead = New System.Windows.Forms.Panel
        Me.lblNote = New System.Windows.Forms.Label
        Me.cmdSyori_4 = New System.Windows.Forms.Button
        Me.cmdSyori_3 = New System.Windows.Forms.Button
        Me.cmdSyori_2 = New System.Windows.Forms.Button
        Me.cmdSyori_1 = New System.Windows.Forms.Button
        Me.cmdSyori_0 = New System.Windows.Forms.Button
        Me.panSyoki = New System.Windows.Forms.Panel
        Me.txtSyoki_1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSyoki_0 = New System.Windows.Forms.TextBox
        Me.lblStatic = New System.Windows.Forms.Label
        Me.gboxKigen = New System.Windows.Forms.GroupBox
        Me.lblWeb_2 = New System.Windows.Forms.LinkLabel
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.panEco = New System.Windows.Forms.Panel
        Me.cmdExit1 = New System.Windows.Forms.Button
        Me.lblWeb_1 = New System.Windows.Forms.LinkLabel
        Me.lblWeb_0 = New System.Windows.Forms.LinkLabel
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.lblStatic1_3 = New System.Windows.Forms.Label
        Me.lblStatic1_2 = New System.Windows.Forms.Label
        Me.lblStatic1_0 = New System.Windows.Forms.Label
        Me.panTytle = New System.Windows.Forms.Panel
        Me.lblDUCT = New System.Windows.Forms.Label
        Me.lblKigen = New System.Windows.Forms.Label
        Me.lblTytle_0 = New System.Windows.Forms.Label
        Me.leadPlan = New AxLEADLib.AxLEAD
        Me.stbMain.SuspendLayout()
        Me.picPageSyoki.SuspendLayout()
        Me.gboxMenu.SuspendLayout()
        Me.panDoc.SuspendLayout()
        CType(Me.flexNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraNotsRead.SuspendLayout()
        Me.panSyoki.SuspendLayout()
        Me.gboxKigen.SuspendLayout()
        Me.panEco.SuspendLayout()
        Me.panTytle.SuspendLayout()
        CType(Me.leadPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel1.Text = "処理JUMP"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.プラン作成ToolStripMenuItem, Me.印刷ToolStripMenuItem, Me.補助機能ToolStripMenuItem1})
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 20)
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        '
        'プラン作成ToolStripMenuItem
        '
        Me.プラン作成ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規ToolStripMenuItem, Me.修正ToolStripMenuItem})
        Me.プラン作成ToolStripMenuItem.Name = "プラン作成ToolStripMenuItem"
        Me.プラン作成ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.プラン作成ToolStripMenuItem.Text = "プラン作成"
        '
        '新規ToolStripMenuItem
        '
        Me.新規ToolStripMenuItem.Name = "新規ToolStripMenuItem"
        Me.新規ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.新規ToolStripMenuItem.Text = "新規"
        '
        '修正ToolStripMenuItem
        '
        Me.修正ToolStripMenuItem.Name = "修正ToolStripMenuItem"
        Me.修正ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.修正ToolStripMenuItem.Text = "修正"
        '
        '印刷ToolStripMenuItem
        '
        Me.印刷ToolStripMenuItem.Name = "印刷ToolStripMenuItem"
        Me.印刷ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.印刷ToolStripMenuItem.Text = "印刷"
        '
        '補助機能ToolStripMenuItem1
        '
        Me.補助機能ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.初期ToolStripMenuItem, Me.部屋名設定ToolStripMenuItem})
        Me.補助機能ToolStripMenuItem1.Name = "補助機能ToolStripMenuItem1"
        Me.補助機能ToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.補助機能ToolStripMenuItem1.Text = "補助機能"
        '
        '初期ToolStripMenuItem
        '
        Me.初期ToolStripMenuItem.Name = "初期ToolStripMenuItem"
        Me.初期ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.初期ToolStripMenuItem.Text = "初期設定"
        '
        '部屋名設定ToolStripMenuItem
        '
        Me.部屋名設定ToolStripMenuItem.Name = "部屋名設定ToolStripMenuItem"
        Me.部屋名設定ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.部屋名設定ToolStripMenuItem.Text = "部屋名設定"
        '
        'stbMain
        '
        Me.stbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2})
        Me.stbMain.Location = New System.Drawing.Point(0, 664)
        Me.stbMain.Name = "stbMain"
        Me.stbMain.Size = New System.Drawing.Size(952, 22)
        Me.stbMain.TabIndex = 123
        Me.stbMain.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(179, 17)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'picPageSyoki
        '
        Me.picPageSyoki.BackgroundImage = CType(resources.GetObject("picPageSyoki.BackgroundImage"), System.Drawing.Image)
        Me.picPageSyoki.Controls.Add(Me.cmdSP_Init)
        Me.picPageSyoki.Controls.Add(Me.cmdEULA)
        Me.picPageSyoki.Controls.Add(Me.lblAcro)
        Me.picPageSyoki.Controls.Add(Me.gboxMenu)
        Me.picPageSyoki.Controls.Add(Me.panSyoki)
        Me.picPageSyoki.Controls.Add(Me.gboxKigen)
        Me.picPageSyoki.Controls.Add(Me.panEco)
        Me.picPageSyoki.Controls.Add(Me.panTytle)
        Me.picPageSyoki.Controls.Add(Me.leadPlan)
        Me.picPageSyoki.Location = New System.Drawing.Point(12, 12)
        Me.picPageSyoki.Name = "picPageSyoki"
        Me.picPageSyoki.Size = New System.Drawing.Size(952, 686)
        Me.picPageSyoki.TabIndex = 9
        '
        'cmdSP_Init
        '
        Me.cmdSP_Init.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSP_Init.Location = New System.Drawing.Point(872, 31)
        Me.cmdSP_Init.Name = "cmdSP_Init"
        Me.cmdSP_Init.Size = New System.Drawing.Size(68, 42)
        Me.cmdSP_Init.TabIndex = 347
        Me.cmdSP_Init.Text = "一般ﾓｰﾄﾞ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に戻す"
        Me.cmdSP_Init.UseVisualStyleBackColor = True
        '
        'cmdEULA
        '
        Me.cmdEULA.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEULA.Location = New System.Drawing.Point(802, 198)
        Me.cmdEULA.Name = "cmdEULA"
        Me.cmdEULA.Size = New System.Drawing.Size(126, 27)
        Me.cmdEULA.TabIndex = 346
        Me.cmdEULA.Text = "V-upⅢについて"
        Me.cmdEULA.UseVisualStyleBackColor = True
        Me.cmdEULA.Visible = False
        '
        'lblAcro
        '
        Me.lblAcro.AutoSize = True
        Me.lblAcro.BackColor = System.Drawing.Color.Transparent
        Me.lblAcro.Location = New System.Drawing.Point(765, 156)
        Me.lblAcro.Name = "lblAcro"
        Me.lblAcro.Size = New System.Drawing.Size(202, 12)
        Me.lblAcro.TabIndex = 273
        Me.lblAcro.Text = "※表示にはAcrobat Readerが必要です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblAcro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gboxMenu
        '
        Me.gboxMenu.BackgroundImage = My.Resources.Resources.BackStoneLight
        Me.gboxMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gboxMenu.Controls.Add(Me.panDoc)
        Me.gboxMenu.Controls.Add(Me.flexNotes)
        Me.gboxMenu.Controls.Add(Me.Label2)
        Me.gboxMenu.Controls.Add(Me.txtFileName)
        Me.gboxMenu.Controls.Add(Me.cmdDataIn)
        Me.gboxMenu.Controls.Add(Me.dgView)
        Me.gboxMenu.Controls.Add(Me.fraNotsRead)
        Me.gboxMenu.Controls.Add(Me.cmdSyori_4)
        Me.gboxMenu.Controls.Add(Me.cmdSyori_3)
        Me.gboxMenu.Controls.Add(Me.cmdSyori_2)
        Me.gboxMenu.Controls.Add(Me.cmdSyori_1)
        Me.gboxMenu.Controls.Add(Me.cmdSyori_0)
        Me.gboxMenu.Location = New System.Drawing.Point(120, 151)
        Me.gboxMenu.Name = "gboxMenu"
        Me.gboxMenu.Size = New System.Drawing.Size(544, 310)
        Me.gboxMenu.TabIndex = 345
        '
        'panDoc
        '
        Me.panDoc.BackgroundImage = My.Resources.Resources.BackStoneLight
        Me.panDoc.Controls.Add(Me.cmdHelp_2)
        Me.panDoc.Controls.Add(Me.cmdHelp_3)
        Me.panDoc.Controls.Add(Me.cmdHelp_1)
        Me.panDoc.Controls.Add(Me.cmdHelp_0)
        Me.panDoc.Location = New System.Drawing.Point(15, 145)
        Me.panDoc.Name = "panDoc"
        Me.panDoc.Size = New System.Drawing.Size(225, 160)
        Me.panDoc.TabIndex = 346
        Me.panDoc.Visible = False
        '
        'cmdHelp_2
        '
        Me.cmdHelp_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdHelp_2.ForeColor = System.Drawing.Color.Blue
        Me.cmdHelp_2.Location = New System.Drawing.Point(20, 85)
        Me.cmdHelp_2.Name = "cmdHelp_2"
        Me.cmdHelp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp_2.Size = New System.Drawing.Size(180, 30)
        Me.cmdHelp_2.TabIndex = 272
        Me.cmdHelp_2.Text = "V-upⅢ入門【PQ計算のみ】"
        Me.cmdHelp_2.UseVisualStyleBackColor = False
        '
        'cmdHelp_3
        '
        Me.cmdHelp_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp_3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdHelp_3.ForeColor = System.Drawing.Color.Blue
        Me.cmdHelp_3.Location = New System.Drawing.Point(20, 120)
        Me.cmdHelp_3.Name = "cmdHelp_3"
        Me.cmdHelp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp_3.Size = New System.Drawing.Size(180, 30)
        Me.cmdHelp_3.TabIndex = 273
        Me.cmdHelp_3.Text = "V-upⅢ入門【自由設計】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdHelp_3.UseVisualStyleBackColor = False
        '
        'cmdHelp_1
        '
        Me.cmdHelp_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdHelp_1.ForeColor = System.Drawing.Color.Blue
        Me.cmdHelp_1.Location = New System.Drawing.Point(20, 50)
        Me.cmdHelp_1.Name = "cmdHelp_1"
        Me.cmdHelp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp_1.Size = New System.Drawing.Size(180, 30)
        Me.cmdHelp_1.TabIndex = 271
        Me.cmdHelp_1.Text = "V-upⅢ入門【簡易設計】"
        Me.cmdHelp_1.UseVisualStyleBackColor = False
        '
        'cmdHelp_0
        '
        Me.cmdHelp_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp_0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdHelp_0.ForeColor = System.Drawing.Color.Blue
        Me.cmdHelp_0.Location = New System.Drawing.Point(20, 15)
        Me.cmdHelp_0.Name = "cmdHelp_0"
        Me.cmdHelp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp_0.Size = New System.Drawing.Size(180, 30)
        Me.cmdHelp_0.TabIndex = 270
        Me.cmdHelp_0.Text = "V-upⅢ操作マニュアル"
        Me.cmdHelp_0.UseVisualStyleBackColor = False
        '
        'flexNotes
        '
        Me.flexNotes.ColumnInfo = "10,1,0,0,0,110,Columns:"
        Me.flexNotes.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.flexNotes.Location = New System.Drawing.Point(67, 152)
        Me.flexNotes.Name = "flexNotes"
        Me.flexNotes.Rows.DefaultSize = 22
        Me.flexNotes.Size = New System.Drawing.Size(57, 31)
        Me.flexNotes.StyleInfo = resources.GetString("flexNotes.StyleInfo")
        Me.flexNotes.TabIndex = 347
        Me.flexNotes.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(184, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(183, 16)
        Me.Label2.TabIndex = 362
        Me.Label2.Text = "【換気プラン作成メニュー】"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(49, 216)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(60, 19)
        Me.txtFileName.TabIndex = 361
        Me.txtFileName.Visible = False
        '
        'cmdDataIn
        '
        Me.cmdDataIn.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdDataIn.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDataIn.Location = New System.Drawing.Point(153, 185)
        Me.cmdDataIn.Name = "cmdDataIn"
        Me.cmdDataIn.Size = New System.Drawing.Size(154, 50)
        Me.cmdDataIn.TabIndex = 219
        Me.cmdDataIn.Text = "受渡し用" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "物件データ取り込み"
        Me.cmdDataIn.UseVisualStyleBackColor = True
        '
        'dgView
        '
        Me.dgView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgView.Location = New System.Drawing.Point(17, 241)
        Me.dgView.Name = "dgView"
        Me.dgView.RowTemplate.Height = 21
        Me.dgView.Size = New System.Drawing.Size(232, 28)
        Me.dgView.TabIndex = 222
        Me.dgView.Visible = False
        '
        'fraNotsRead
        '
        Me.fraNotsRead.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fraNotsRead.Controls.Add(Me.lblNote)
        Me.fraNotsRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraNotsRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraNotsRead.Location = New System.Drawing.Point(222, 140)
        Me.fraNotsRead.Name = "fraNotsRead"
        Me.fraNotsRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraNotsRead.Size = New System.Drawing.Size(321, 121)
        Me.fraNotsRead.TabIndex = 221
        Me.fraNotsRead.Visible = False
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.BackColor = System.Drawing.Color.Transparent
        Me.lblNote.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNote.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNote.Location = New System.Drawing.Point(56, 56)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNote.Size = New System.Drawing.Size(252, 24)
        Me.lblNote.TabIndex = 213
        Me.lblNote.Text = "Notesデータ読込中！！"
        '
        'cmdSyori_4
        '
        Me.cmdSyori_4.BackColor = System.Drawing.Color.LightBlue
        Me.cmdSyori_4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSyori_4.Image = CType(resources.GetObject("cmdSyori_4.Image"), System.Drawing.Image)
        Me.cmdSyori_4.Location = New System.Drawing.Point(321, 185)
        Me.cmdSyori_4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSyori_4.Name = "cmdSyori_4"
        Me.cmdSyori_4.Size = New System.Drawing.Size(165, 72)
        Me.cmdSyori_4.TabIndex = 220
        Me.cmdSyori_4.Tag = "　"
        Me.cmdSyori_4.Text = "補助機能"
        Me.cmdSyori_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSyori_4.UseVisualStyleBackColor = False
        '
        'cmdSyori_3
        '
        Me.cmdSyori_3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSyori_3.Image = CType(resources.GetObject("cmdSyori_3.Image"), System.Drawing.Image)
        Me.cmdSyori_3.Location = New System.Drawing.Point(391, 61)
        Me.cmdSyori_3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSyori_3.Name = "cmdSyori_3"
        Me.cmdSyori_3.Size = New System.Drawing.Size(95, 72)
        Me.cmdSyori_3.TabIndex = 218
        Me.cmdSyori_3.Tag = "　"
        Me.cmdSyori_3.Text = "印刷"
        Me.cmdSyori_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSyori_3.UseVisualStyleBackColor = True
        '
        'cmdSyori_2
        '
        Me.cmdSyori_2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSyori_2.Image = CType(resources.GetObject("cmdSyori_2.Image"), System.Drawing.Image)
        Me.cmdSyori_2.Location = New System.Drawing.Point(272, 61)
        Me.cmdSyori_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSyori_2.Name = "cmdSyori_2"
        Me.cmdSyori_2.Size = New System.Drawing.Size(95, 74)
        Me.cmdSyori_2.TabIndex = 217
        Me.cmdSyori_2.Text = "プラン削除"
        Me.cmdSyori_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSyori_2.UseVisualStyleBackColor = True
        '
        'cmdSyori_1
        '
        Me.cmdSyori_1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSyori_1.Image = CType(resources.GetObject("cmdSyori_1.Image"), System.Drawing.Image)
        Me.cmdSyori_1.Location = New System.Drawing.Point(153, 61)
        Me.cmdSyori_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSyori_1.Name = "cmdSyori_1"
        Me.cmdSyori_1.Size = New System.Drawing.Size(95, 74)
        Me.cmdSyori_1.TabIndex = 216
        Me.cmdSyori_1.Text = "プラン修正"
        Me.cmdSyori_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSyori_1.UseVisualStyleBackColor = True
        '
        'cmdSyori_0
        '
        Me.cmdSyori_0.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSyori_0.Image = CType(resources.GetObject("cmdSyori_0.Image"), System.Drawing.Image)
        Me.cmdSyori_0.Location = New System.Drawing.Point(34, 61)
        Me.cmdSyori_0.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSyori_0.Name = "cmdSyori_0"
        Me.cmdSyori_0.Size = New System.Drawing.Size(95, 72)
        Me.cmdSyori_0.TabIndex = 215
        Me.cmdSyori_0.Text = "プラン作成"
        Me.cmdSyori_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSyori_0.UseVisualStyleBackColor = True
        '
        'panSyoki
        '
        Me.panSyoki.BackColor = System.Drawing.Color.White
        Me.panSyoki.BackgroundImage = My.Resources.Resources.BackStoneLight
        Me.panSyoki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSyoki.Controls.Add(Me.txtSyoki_1)
        Me.panSyoki.Controls.Add(Me.Label1)
        Me.panSyoki.Controls.Add(Me.txtSyoki_0)
        Me.panSyoki.Controls.Add(Me.lblStatic)
        Me.panSyoki.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.panSyoki.Location = New System.Drawing.Point(313, 214)
        Me.panSyoki.Name = "panSyoki"
        Me.panSyoki.Size = New System.Drawing.Size(400, 132)
        Me.panSyoki.TabIndex = 10
        '
        'txtSyoki_1
        '
        Me.txtSyoki_1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSyoki_1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtSyoki_1.Location = New System.Drawing.Point(133, 83)
        Me.txtSyoki_1.Name = "txtSyoki_1"
        Me.txtSyoki_1.Size = New System.Drawing.Size(200, 22)
        Me.txtSyoki_1.TabIndex = 3
        Me.txtSyoki_1.Text = "山田"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "プラン作成者"
        '
        'txtSyoki_0
        '
        Me.txtSyoki_0.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSyoki_0.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtSyoki_0.Location = New System.Drawing.Point(133, 31)
        Me.txtSyoki_0.Name = "txtSyoki_0"
        Me.txtSyoki_0.Size = New System.Drawing.Size(250, 22)
        Me.txtSyoki_0.TabIndex = 1
        Me.txtSyoki_0.Text = "サンプル空調株式会社"
        '
        'lblStatic
        '
        Me.lblStatic.AutoSize = True
        Me.lblStatic.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatic.Location = New System.Drawing.Point(33, 31)
        Me.lblStatic.Name = "lblStatic"
        Me.lblStatic.Size = New System.Drawing.Size(52, 15)
        Me.lblStatic.TabIndex = 0
        Me.lblStatic.Text = "会社名"
        '
        'gboxKigen
        '
        Me.gboxKigen.BackColor = System.Drawing.Color.White
        Me.gboxKigen.BackgroundImage = CType(resources.GetObject("gboxKigen.BackgroundImage"), System.Drawing.Image)
        Me.gboxKigen.Controls.Add(Me.lblWeb_2)
        Me.gboxKigen.Controls.Add(Me.cmdUpdate)
        Me.gboxKigen.Controls.Add(Me.Label3)
        Me.gboxKigen.Controls.Add(Me.Label4)
        Me.gboxKigen.Controls.Add(Me.Label5)
        Me.gboxKigen.Controls.Add(Me.Label6)
        Me.gboxKigen.Controls.Add(Me.Label7)
        Me.gboxKigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gboxKigen.Location = New System.Drawing.Point(61, 263)
        Me.gboxKigen.Name = "gboxKigen"
        Me.gboxKigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gboxKigen.Size = New System.Drawing.Size(601, 337)
        Me.gboxKigen.TabIndex = 270
        Me.gboxKigen.TabStop = False
        Me.gboxKigen.Visible = False
        '
        'lblWeb_2
        '
        Me.lblWeb_2.AutoSize = True
        Me.lblWeb_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWeb_2.Location = New System.Drawing.Point(220, 168)
        Me.lblWeb_2.Name = "lblWeb_2"
        Me.lblWeb_2.Size = New System.Drawing.Size(228, 16)
        Me.lblWeb_2.TabIndex = 212
        Me.lblWeb_2.TabStop = True
        Me.lblWeb_2.Text = "https://support.vup.example/"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdate.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdate.Location = New System.Drawing.Point(72, 272)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpdate.Size = New System.Drawing.Size(121, 33)
        Me.cmdUpdate.TabIndex = 209
        Me.cmdUpdate.Text = "ｼｽﾃﾑｱｯﾌﾟﾃﾞｰﾄ"
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(208, 288)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(330, 15)
        Me.Label3.TabIndex = 211
        Me.Label3.Text = "換気プラン支援ソフト・データの更新を行います。"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(208, 272)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(396, 15)
        Me.Label4.TabIndex = 210
        Me.Label4.Text = "ｱｯﾌﾟﾃﾞｰﾄﾌｧｲﾙを入手後「ｼｽﾃﾑｱｯﾌﾟﾃﾞｰﾄ」ﾎﾞﾀﾝを押して、"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(54, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(163, 16)
        Me.Label5.TabIndex = 207
        Me.Label5.Text = "サポートサイト　URL："
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(24, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(560, 25)
        Me.Label6.TabIndex = 206
        Me.Label6.Text = "アップデートファイルを下記サポートサイトURLより入手して下さい。"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(48, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(520, 25)
        Me.Label7.TabIndex = 205
        Me.Label7.Text = "使用期限が過ぎています。"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'panEco
        '
        Me.panEco.BackgroundImage = CType(resources.GetObject("panEco.BackgroundImage"), System.Drawing.Image)
        Me.panEco.Controls.Add(Me.cmdExit1)
        Me.panEco.Controls.Add(Me.lblWeb_1)
        Me.panEco.Controls.Add(Me.lblWeb_0)
        Me.panEco.Controls.Add(Me.cmdNext)
        Me.panEco.Controls.Add(Me.cmdExit)
        Me.panEco.Controls.Add(Me.lblStatic1_3)
        Me.panEco.Controls.Add(Me.lblStatic1_2)
        Me.panEco.Controls.Add(Me.lblStatic1_0)
        Me.panEco.Location = New System.Drawing.Point(0, 568)
        Me.panEco.Name = "panEco"
        Me.panEco.Size = New System.Drawing.Size(940, 106)
        Me.panEco.TabIndex = 267
        '
        'cmdExit1
        '
        Me.cmdExit1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdExit1.Location = New System.Drawing.Point(835, 18)
        Me.cmdExit1.Name = "cmdExit1"
        Me.cmdExit1.Size = New System.Drawing.Size(93, 27)
        Me.cmdExit1.TabIndex = 158
        Me.cmdExit1.Text = "次へ"
        Me.cmdExit1.UseVisualStyleBackColor = True
        '
        'lblWeb_1
        '
        Me.lblWeb_1.AutoSize = True
        Me.lblWeb_1.BackColor = System.Drawing.Color.White
        Me.lblWeb_1.Location = New System.Drawing.Point(438, 68)
        Me.lblWeb_1.Name = "lblWeb_1"
        Me.lblWeb_1.Size = New System.Drawing.Size(282, 24)
        Me.lblWeb_1.TabIndex = 157
        Me.lblWeb_1.TabStop = True
        Me.lblWeb_1.Text = "http://housing.example/air/kanki/119/kanki_cen_ter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblWeb_0
        '
        Me.lblWeb_0.AutoSize = True
        Me.lblWeb_0.BackColor = System.Drawing.Color.White
        Me.lblWeb_0.Location = New System.Drawing.Point(439, 48)
        Me.lblWeb_0.Name = "lblWeb_0"
        Me.lblWeb_0.Size = New System.Drawing.Size(145, 12)
        Me.lblWeb_0.TabIndex = 156
        Me.lblWeb_0.TabStop = True
        Me.lblWeb_0.Text = "http://maker.example/"
        '
        'cmdNext
        '
        Me.cmdNext.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdNext.Location = New System.Drawing.Point(835, 54)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(93, 27)
        Me.cmdNext.TabIndex = 154
        Me.cmdNext.Text = "次へ"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(729, 54)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(93, 27)
        Me.cmdExit.TabIndex = 155
        Me.cmdExit.Text = "終了"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'lblStatic1_3
        '
        Me.lblStatic1_3.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic1_3.Location = New System.Drawing.Point(238, 68)
        Me.lblStatic1_3.Name = "lblStatic1_3"
        Me.lblStatic1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic1_3.Size = New System.Drawing.Size(200, 17)
        Me.lblStatic1_3.TabIndex = 152
        Me.lblStatic1_3.Text = "建基法　換気（扇）ター　ＵＲＬ："
        Me.lblStatic1_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStatic1_2
        '
        Me.lblStatic1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic1_2.Location = New System.Drawing.Point(238, 48)
        Me.lblStatic1_2.Name = "lblStatic1_2"
        Me.lblStatic1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic1_2.Size = New System.Drawing.Size(200, 17)
        Me.lblStatic1_2.TabIndex = 151
        Me.lblStatic1_2.Text = "サンプル空調（株）　ＵＲＬ："
        Me.lblStatic1_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStatic1_0
        '
        Me.lblStatic1_0.AutoSize = True
        Me.lblStatic1_0.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic1_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatic1_0.ForeColor = System.Drawing.Color.Blue
        Me.lblStatic1_0.Location = New System.Drawing.Point(317, 16)
        Me.lblStatic1_0.Name = "lblStatic1_0"
        Me.lblStatic1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic1_0.Size = New System.Drawing.Size(407, 24)
        Me.lblStatic1_0.TabIndex = 149
        Me.lblStatic1_0.Text = "サンプル空調株式会社"
        '
        'panTytle
        '
        Me.panTytle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panTytle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panTytle.Controls.Add(Me.lblDUCT)
        Me.panTytle.Controls.Add(Me.lblKigen)
        Me.panTytle.Controls.Add(Me.lblTytle_0)
        Me.panTytle.Location = New System.Drawing.Point(286, 16)
        Me.panTytle.Name = "panTytle"
        Me.panTytle.Size = New System.Drawing.Size(580, 100)
        Me.panTytle.TabIndex = 9
        '
        'lblDUCT
        '
        Me.lblDUCT.AutoSize = True
        Me.lblDUCT.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDUCT.ForeColor = System.Drawing.Color.Blue
        Me.lblDUCT.Location = New System.Drawing.Point(22, 6)
        Me.lblDUCT.Name = "lblDUCT"
        Me.lblDUCT.Size = New System.Drawing.Size(144, 16)
        Me.lblDUCT.TabIndex = 2
        Me.lblDUCT.Text = "＜ダクトバージョン＞"
        Me.lblDUCT.Visible = False
        '
        'lblKigen
        '
        Me.lblKigen.AutoSize = True
        Me.lblKigen.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKigen.ForeColor = System.Drawing.Color.Blue
        Me.lblKigen.Location = New System.Drawing.Point(243, 68)
        Me.lblKigen.Name = "lblKigen"
        Me.lblKigen.Size = New System.Drawing.Size(299, 16)
        Me.lblKigen.TabIndex = 1
        Me.lblKigen.Text = "ソフトウェアの使用期限：　2008年5月20日"
        '
        'lblTytle_0
        '
        Me.lblTytle_0.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTytle_0.Location = New System.Drawing.Point(20, 28)
        Me.lblTytle_0.Name = "lblTytle_0"
        Me.lblTytle_0.Size = New System.Drawing.Size(538, 27)
        Me.lblTytle_0.TabIndex = 0
        Me.lblTytle_0.Text = "V-upⅢ いい換気プラン　Ver.6.00"
        Me.lblTytle_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'leadPlan
        '
        Me.leadPlan.Location = New System.Drawing.Point(3, 0)
        Me.leadPlan.Name = "leadPlan"
        Me.leadPlan.OcxState = CType(resources.GetObject("leadPlan.OcxState"), System.Windows.Forms.AxHost.State)
        Me.leadPlan.TabIndex = 344
        Me.leadPlan.TabStop = False
        Me.leadPlan.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(952, 686)
        Me.Controls.Add(Me.picPageSyoki)
        Me.Controls.Add(Me.stbMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "換気プラン作成支援ソフト－初期設定"
        Me.stbMain.ResumeLayout(False)
        Me.stbMain.PerformLayout()
        Me.picPageSyoki.ResumeLayout(False)
        Me.picPageSyoki.PerformLayout()
        Me.gboxMenu.ResumeLayout(False)
        Me.gboxMenu.PerformLayout()
        Me.panDoc.ResumeLayout(False)
        CType(Me.flexNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraNotsRead.ResumeLayout(False)
        Me.fraNotsRead.PerformLayout()
        Me.panSyoki.ResumeLayout(False)
        Me.panSyoki.PerformLayout()
        Me.gboxKigen.ResumeLayout(False)
        Me.gboxKigen.PerformLayout()
        Me.panEco.ResumeLayout(False)
        Me.panEco.PerformLayout()
        Me.panTytle.ResumeLayout(False)
        Me.panTytle.PerformLayout()
        CType(Me.leadPlan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
