Partial Class frmDuctMitu
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        '
        'lstN1_7
        '
        Me.lstN1_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN1_7.ItemHeight = 12
        Me.lstN1_7.Location = New System.Drawing.Point(5, 244)
        Me.lstN1_7.Name = "lstN1_7"
        Me.lstN1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN1_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN1_7.TabIndex = 438
        Me.lstN1_7.Visible = False
        '
        'lstN2_5
        '
        Me.lstN2_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN2_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN2_5.ItemHeight = 12
        Me.lstN2_5.Location = New System.Drawing.Point(3, 338)
        Me.lstN2_5.Name = "lstN2_5"
        Me.lstN2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN2_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN2_5.TabIndex = 439
        Me.lstN2_5.Visible = False
        '
        'lstN2_6
        '
        Me.lstN2_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN2_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN2_6.ItemHeight = 12
        Me.lstN2_6.Location = New System.Drawing.Point(1, 354)
        Me.lstN2_6.Name = "lstN2_6"
        Me.lstN2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN2_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN2_6.TabIndex = 440
        Me.lstN2_6.Visible = False
        '
        'lstN2_7
        '
        Me.lstN2_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN2_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN2_7.ItemHeight = 12
        Me.lstN2_7.Location = New System.Drawing.Point(3, 370)
        Me.lstN2_7.Name = "lstN2_7"
        Me.lstN2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN2_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN2_7.TabIndex = 441
        Me.lstN2_7.Visible = False
        '
        'lstN5_ID_0
        '
        Me.lstN5_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_ID_0.ItemHeight = 12
        Me.lstN5_ID_0.Location = New System.Drawing.Point(104, 140)
        Me.lstN5_ID_0.Name = "lstN5_ID_0"
        Me.lstN5_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN5_ID_0.TabIndex = 442
        Me.lstN5_ID_0.Visible = False
        '
        'lstN5_ID_1
        '
        Me.lstN5_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_ID_1.ItemHeight = 12
        Me.lstN5_ID_1.Location = New System.Drawing.Point(104, 157)
        Me.lstN5_ID_1.Name = "lstN5_ID_1"
        Me.lstN5_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN5_ID_1.TabIndex = 442
        Me.lstN5_ID_1.Visible = False
        '
        'lstN5_ID_2
        '
        Me.lstN5_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_ID_2.ItemHeight = 12
        Me.lstN5_ID_2.Location = New System.Drawing.Point(104, 169)
        Me.lstN5_ID_2.Name = "lstN5_ID_2"
        Me.lstN5_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN5_ID_2.TabIndex = 442
        Me.lstN5_ID_2.Visible = False
        '
        'lstN5_ID_3
        '
        Me.lstN5_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_ID_3.ItemHeight = 12
        Me.lstN5_ID_3.Location = New System.Drawing.Point(102, 185)
        Me.lstN5_ID_3.Name = "lstN5_ID_3"
        Me.lstN5_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN5_ID_3.TabIndex = 442
        Me.lstN5_ID_3.Visible = False
        '
        'lstN5_ID_4
        '
        Me.lstN5_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_ID_4.ItemHeight = 12
        Me.lstN5_ID_4.Location = New System.Drawing.Point(104, 201)
        Me.lstN5_ID_4.Name = "lstN5_ID_4"
        Me.lstN5_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN5_ID_4.TabIndex = 442
        Me.lstN5_ID_4.Visible = False
        '
        'lstN5_ID_5
        '
        Me.lstN5_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_ID_5.ItemHeight = 12
        Me.lstN5_ID_5.Location = New System.Drawing.Point(104, 214)
        Me.lstN5_ID_5.Name = "lstN5_ID_5"
        Me.lstN5_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN5_ID_5.TabIndex = 442
        Me.lstN5_ID_5.Visible = False
        '
        'lstN5_ID_6
        '
        Me.lstN5_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_ID_6.ItemHeight = 12
        Me.lstN5_ID_6.Location = New System.Drawing.Point(104, 226)
        Me.lstN5_ID_6.Name = "lstN5_ID_6"
        Me.lstN5_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN5_ID_6.TabIndex = 442
        Me.lstN5_ID_6.Visible = False
        '
        'lstN5_ID_7
        '
        Me.lstN5_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_ID_7.ItemHeight = 12
        Me.lstN5_ID_7.Location = New System.Drawing.Point(104, 242)
        Me.lstN5_ID_7.Name = "lstN5_ID_7"
        Me.lstN5_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN5_ID_7.TabIndex = 442
        Me.lstN5_ID_7.Visible = False
        '
        'lstN5_0
        '
        Me.lstN5_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_0.ItemHeight = 12
        Me.lstN5_0.Location = New System.Drawing.Point(87, 140)
        Me.lstN5_0.Name = "lstN5_0"
        Me.lstN5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN5_0.TabIndex = 442
        Me.lstN5_0.Visible = False
        '
        'lstN5_1
        '
        Me.lstN5_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_1.ItemHeight = 12
        Me.lstN5_1.Location = New System.Drawing.Point(89, 158)
        Me.lstN5_1.Name = "lstN5_1"
        Me.lstN5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN5_1.TabIndex = 442
        Me.lstN5_1.Visible = False
        '
        'lstN5_2
        '
        Me.lstN5_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_2.ItemHeight = 12
        Me.lstN5_2.Location = New System.Drawing.Point(87, 171)
        Me.lstN5_2.Name = "lstN5_2"
        Me.lstN5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN5_2.TabIndex = 442
        Me.lstN5_2.Visible = False
        '
        'lstN5_3
        '
        Me.lstN5_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_3.ItemHeight = 12
        Me.lstN5_3.Location = New System.Drawing.Point(87, 183)
        Me.lstN5_3.Name = "lstN5_3"
        Me.lstN5_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN5_3.TabIndex = 442
        Me.lstN5_3.Visible = False
        '
        'lstN5_4
        '
        Me.lstN5_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_4.ItemHeight = 12
        Me.lstN5_4.Location = New System.Drawing.Point(88, 200)
        Me.lstN5_4.Name = "lstN5_4"
        Me.lstN5_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN5_4.TabIndex = 442
        Me.lstN5_4.Visible = False
        '
        'lstN5_5
        '
        Me.lstN5_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_5.ItemHeight = 12
        Me.lstN5_5.Location = New System.Drawing.Point(87, 214)
        Me.lstN5_5.Name = "lstN5_5"
        Me.lstN5_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN5_5.TabIndex = 442
        Me.lstN5_5.Visible = False
        '
        'lstN5_6
        '
        Me.lstN5_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_6.ItemHeight = 12
        Me.lstN5_6.Location = New System.Drawing.Point(87, 228)
        Me.lstN5_6.Name = "lstN5_6"
        Me.lstN5_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN5_6.TabIndex = 442
        Me.lstN5_6.Visible = False
        '
        'lstN5_7
        '
        Me.lstN5_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN5_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN5_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN5_7.ItemHeight = 12
        Me.lstN5_7.Location = New System.Drawing.Point(87, 244)
        Me.lstN5_7.Name = "lstN5_7"
        Me.lstN5_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN5_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN5_7.TabIndex = 442
        Me.lstN5_7.Visible = False
        '
        'lstN6_ID_0
        '
        Me.lstN6_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_ID_0.ItemHeight = 12
        Me.lstN6_ID_0.Location = New System.Drawing.Point(104, 259)
        Me.lstN6_ID_0.Name = "lstN6_ID_0"
        Me.lstN6_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN6_ID_0.TabIndex = 442
        Me.lstN6_ID_0.Visible = False
        '
        'lstN6_ID_1
        '
        Me.lstN6_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_ID_1.ItemHeight = 12
        Me.lstN6_ID_1.Location = New System.Drawing.Point(102, 271)
        Me.lstN6_ID_1.Name = "lstN6_ID_1"
        Me.lstN6_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN6_ID_1.TabIndex = 442
        Me.lstN6_ID_1.Visible = False
        '
        'lstN6_ID_2
        '
        Me.lstN6_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_ID_2.ItemHeight = 12
        Me.lstN6_ID_2.Location = New System.Drawing.Point(104, 283)
        Me.lstN6_ID_2.Name = "lstN6_ID_2"
        Me.lstN6_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN6_ID_2.TabIndex = 442
        Me.lstN6_ID_2.Visible = False
        '
        'lstN6_ID_3
        '
        Me.lstN6_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_ID_3.ItemHeight = 12
        Me.lstN6_ID_3.Location = New System.Drawing.Point(104, 300)
        Me.lstN6_ID_3.Name = "lstN6_ID_3"
        Me.lstN6_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN6_ID_3.TabIndex = 442
        Me.lstN6_ID_3.Visible = False
        '
        'lstN6_ID_4
        '
        Me.lstN6_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_ID_4.ItemHeight = 12
        Me.lstN6_ID_4.Location = New System.Drawing.Point(104, 318)
        Me.lstN6_ID_4.Name = "lstN6_ID_4"
        Me.lstN6_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN6_ID_4.TabIndex = 442
        Me.lstN6_ID_4.Visible = False
        '
        'lstN6_ID_5
        '
        Me.lstN6_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_ID_5.ItemHeight = 12
        Me.lstN6_ID_5.Location = New System.Drawing.Point(104, 337)
        Me.lstN6_ID_5.Name = "lstN6_ID_5"
        Me.lstN6_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN6_ID_5.TabIndex = 442
        Me.lstN6_ID_5.Visible = False
        '
        'lstN6_ID_6
        '
        Me.lstN6_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_ID_6.ItemHeight = 12
        Me.lstN6_ID_6.Location = New System.Drawing.Point(104, 354)
        Me.lstN6_ID_6.Name = "lstN6_ID_6"
        Me.lstN6_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN6_ID_6.TabIndex = 442
        Me.lstN6_ID_6.Visible = False
        '
        'lstN6_ID_7
        '
        Me.lstN6_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_ID_7.ItemHeight = 12
        Me.lstN6_ID_7.Location = New System.Drawing.Point(102, 368)
        Me.lstN6_ID_7.Name = "lstN6_ID_7"
        Me.lstN6_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN6_ID_7.TabIndex = 442
        Me.lstN6_ID_7.Visible = False
        '
        'lstN6_0
        '
        Me.lstN6_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_0.ItemHeight = 12
        Me.lstN6_0.Location = New System.Drawing.Point(91, 261)
        Me.lstN6_0.Name = "lstN6_0"
        Me.lstN6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN6_0.TabIndex = 442
        Me.lstN6_0.Visible = False
        '
        'lstN6_1
        '
        Me.lstN6_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_1.ItemHeight = 12
        Me.lstN6_1.Location = New System.Drawing.Point(87, 274)
        Me.lstN6_1.Name = "lstN6_1"
        Me.lstN6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN6_1.TabIndex = 442
        Me.lstN6_1.Visible = False
        '
        'lstN6_2
        '
        Me.lstN6_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_2.ItemHeight = 12
        Me.lstN6_2.Location = New System.Drawing.Point(87, 288)
        Me.lstN6_2.Name = "lstN6_2"
        Me.lstN6_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN6_2.TabIndex = 442
        Me.lstN6_2.Visible = False
        '
        'lstN6_3
        '
        Me.lstN6_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_3.ItemHeight = 12
        Me.lstN6_3.Location = New System.Drawing.Point(87, 303)
        Me.lstN6_3.Name = "lstN6_3"
        Me.lstN6_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN6_3.TabIndex = 442
        Me.lstN6_3.Visible = False
        '
        'lstN6_4
        '
        Me.lstN6_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_4.ItemHeight = 12
        Me.lstN6_4.Location = New System.Drawing.Point(87, 318)
        Me.lstN6_4.Name = "lstN6_4"
        Me.lstN6_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN6_4.TabIndex = 442
        Me.lstN6_4.Visible = False
        '
        'lstN6_5
        '
        Me.lstN6_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_5.ItemHeight = 12
        Me.lstN6_5.Location = New System.Drawing.Point(87, 335)
        Me.lstN6_5.Name = "lstN6_5"
        Me.lstN6_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN6_5.TabIndex = 442
        Me.lstN6_5.Visible = False
        '
        'lstN6_6
        '
        Me.lstN6_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_6.ItemHeight = 12
        Me.lstN6_6.Location = New System.Drawing.Point(87, 354)
        Me.lstN6_6.Name = "lstN6_6"
        Me.lstN6_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN6_6.TabIndex = 442
        Me.lstN6_6.Visible = False
        '
        'lstN6_7
        '
        Me.lstN6_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN6_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN6_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN6_7.ItemHeight = 12
        Me.lstN6_7.Location = New System.Drawing.Point(89, 370)
        Me.lstN6_7.Name = "lstN6_7"
        Me.lstN6_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN6_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN6_7.TabIndex = 442
        Me.lstN6_7.Visible = False
        '
        'lstN7_ID_0
        '
        Me.lstN7_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_ID_0.ItemHeight = 12
        Me.lstN7_ID_0.Location = New System.Drawing.Point(104, 388)
        Me.lstN7_ID_0.Name = "lstN7_ID_0"
        Me.lstN7_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN7_ID_0.TabIndex = 442
        Me.lstN7_ID_0.Visible = False
        '
        'lstN7_ID_1
        '
        Me.lstN7_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_ID_1.ItemHeight = 12
        Me.lstN7_ID_1.Location = New System.Drawing.Point(104, 403)
        Me.lstN7_ID_1.Name = "lstN7_ID_1"
        Me.lstN7_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN7_ID_1.TabIndex = 442
        Me.lstN7_ID_1.Visible = False
        '
        'lstN7_ID_2
        '
        Me.lstN7_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_ID_2.ItemHeight = 12
        Me.lstN7_ID_2.Location = New System.Drawing.Point(104, 418)
        Me.lstN7_ID_2.Name = "lstN7_ID_2"
        Me.lstN7_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN7_ID_2.TabIndex = 442
        Me.lstN7_ID_2.Visible = False
        '
        'lstN7_ID_3
        '
        Me.lstN7_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_ID_3.ItemHeight = 12
        Me.lstN7_ID_3.Location = New System.Drawing.Point(104, 431)
        Me.lstN7_ID_3.Name = "lstN7_ID_3"
        Me.lstN7_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN7_ID_3.TabIndex = 442
        Me.lstN7_ID_3.Visible = False
        '
        'lstN7_ID_4
        '
        Me.lstN7_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_ID_4.ItemHeight = 12
        Me.lstN7_ID_4.Location = New System.Drawing.Point(104, 448)
        Me.lstN7_ID_4.Name = "lstN7_ID_4"
        Me.lstN7_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN7_ID_4.TabIndex = 442
        Me.lstN7_ID_4.Visible = False
        '
        'lstN7_ID_5
        '
        Me.lstN7_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_ID_5.ItemHeight = 12
        Me.lstN7_ID_5.Location = New System.Drawing.Point(104, 465)
        Me.lstN7_ID_5.Name = "lstN7_ID_5"
        Me.lstN7_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN7_ID_5.TabIndex = 442
        Me.lstN7_ID_5.Visible = False
        '
        'lstN7_ID_6
        '
        Me.lstN7_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_ID_6.ItemHeight = 12
        Me.lstN7_ID_6.Location = New System.Drawing.Point(104, 481)
        Me.lstN7_ID_6.Name = "lstN7_ID_6"
        Me.lstN7_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN7_ID_6.TabIndex = 442
        Me.lstN7_ID_6.Visible = False
        '
        'lstN7_ID_7
        '
        Me.lstN7_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_ID_7.ItemHeight = 12
        Me.lstN7_ID_7.Location = New System.Drawing.Point(104, 496)
        Me.lstN7_ID_7.Name = "lstN7_ID_7"
        Me.lstN7_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN7_ID_7.TabIndex = 442
        Me.lstN7_ID_7.Visible = False
        '
        'lstN7_0
        '
        Me.lstN7_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_0.ItemHeight = 12
        Me.lstN7_0.Location = New System.Drawing.Point(87, 388)
        Me.lstN7_0.Name = "lstN7_0"
        Me.lstN7_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN7_0.TabIndex = 442
        Me.lstN7_0.Visible = False
        '
        'lstN7_1
        '
        Me.lstN7_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_1.ItemHeight = 12
        Me.lstN7_1.Location = New System.Drawing.Point(89, 405)
        Me.lstN7_1.Name = "lstN7_1"
        Me.lstN7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN7_1.TabIndex = 442
        Me.lstN7_1.Visible = False
        '
        'lstN7_2
        '
        Me.lstN7_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_2.ItemHeight = 12
        Me.lstN7_2.Location = New System.Drawing.Point(89, 420)
        Me.lstN7_2.Name = "lstN7_2"
        Me.lstN7_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN7_2.TabIndex = 442
        Me.lstN7_2.Visible = False
        '
        'lstN7_3
        '
        Me.lstN7_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_3.ItemHeight = 12
        Me.lstN7_3.Location = New System.Drawing.Point(87, 435)
        Me.lstN7_3.Name = "lstN7_3"
        Me.lstN7_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN7_3.TabIndex = 442
        Me.lstN7_3.Visible = False
        '
        'lstN7_4
        '
        Me.lstN7_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_4.ItemHeight = 12
        Me.lstN7_4.Location = New System.Drawing.Point(89, 449)
        Me.lstN7_4.Name = "lstN7_4"
        Me.lstN7_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN7_4.TabIndex = 442
        Me.lstN7_4.Visible = False
        '
        'lstN7_5
        '
        Me.lstN7_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_5.ItemHeight = 12
        Me.lstN7_5.Location = New System.Drawing.Point(89, 463)
        Me.lstN7_5.Name = "lstN7_5"
        Me.lstN7_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN7_5.TabIndex = 442
        Me.lstN7_5.Visible = False
        '
        'lstN7_6
        '
        Me.lstN7_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_6.ItemHeight = 12
        Me.lstN7_6.Location = New System.Drawing.Point(89, 481)
        Me.lstN7_6.Name = "lstN7_6"
        Me.lstN7_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN7_6.TabIndex = 442
        Me.lstN7_6.Visible = False
        '
        'lstN7_7
        '
        Me.lstN7_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN7_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN7_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN7_7.ItemHeight = 12
        Me.lstN7_7.Location = New System.Drawing.Point(89, 496)
        Me.lstN7_7.Name = "lstN7_7"
        Me.lstN7_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN7_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN7_7.TabIndex = 442
        Me.lstN7_7.Visible = False
        '
        'lstN8_ID_0
        '
        Me.lstN8_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_ID_0.ItemHeight = 12
        Me.lstN8_ID_0.Location = New System.Drawing.Point(234, 8)
        Me.lstN8_ID_0.Name = "lstN8_ID_0"
        Me.lstN8_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN8_ID_0.TabIndex = 442
        Me.lstN8_ID_0.Visible = False
        '
        'lstN8_ID_1
        '
        Me.lstN8_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_ID_1.ItemHeight = 12
        Me.lstN8_ID_1.Location = New System.Drawing.Point(234, 23)
        Me.lstN8_ID_1.Name = "lstN8_ID_1"
        Me.lstN8_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN8_ID_1.TabIndex = 442
        Me.lstN8_ID_1.Visible = False
        '
        'lstN8_ID_2
        '
        Me.lstN8_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_ID_2.ItemHeight = 12
        Me.lstN8_ID_2.Location = New System.Drawing.Point(234, 37)
        Me.lstN8_ID_2.Name = "lstN8_ID_2"
        Me.lstN8_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN8_ID_2.TabIndex = 442
        Me.lstN8_ID_2.Visible = False
        '
        'lstN8_ID_3
        '
        Me.lstN8_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_ID_3.ItemHeight = 12
        Me.lstN8_ID_3.Location = New System.Drawing.Point(234, 52)
        Me.lstN8_ID_3.Name = "lstN8_ID_3"
        Me.lstN8_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN8_ID_3.TabIndex = 442
        Me.lstN8_ID_3.Visible = False
        '
        'lstN8_ID_4
        '
        Me.lstN8_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_ID_4.ItemHeight = 12
        Me.lstN8_ID_4.Location = New System.Drawing.Point(234, 68)
        Me.lstN8_ID_4.Name = "lstN8_ID_4"
        Me.lstN8_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN8_ID_4.TabIndex = 442
        Me.lstN8_ID_4.Visible = False
        '
        'lstN8_ID_5
        '
        Me.lstN8_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_ID_5.ItemHeight = 12
        Me.lstN8_ID_5.Location = New System.Drawing.Point(234, 85)
        Me.lstN8_ID_5.Name = "lstN8_ID_5"
        Me.lstN8_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN8_ID_5.TabIndex = 442
        Me.lstN8_ID_5.Visible = False
        '
        'lstN8_ID_6
        '
        Me.lstN8_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_ID_6.ItemHeight = 12
        Me.lstN8_ID_6.Location = New System.Drawing.Point(234, 99)
        Me.lstN8_ID_6.Name = "lstN8_ID_6"
        Me.lstN8_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN8_ID_6.TabIndex = 442
        Me.lstN8_ID_6.Visible = False
        '
        'lstN8_ID_7
        '
        Me.lstN8_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_ID_7.ItemHeight = 12
        Me.lstN8_ID_7.Location = New System.Drawing.Point(234, 115)
        Me.lstN8_ID_7.Name = "lstN8_ID_7"
        Me.lstN8_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN8_ID_7.TabIndex = 442
        Me.lstN8_ID_7.Visible = False
        '
        'lstN8_0
        '
        Me.lstN8_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_0.ItemHeight = 12
        Me.lstN8_0.Location = New System.Drawing.Point(220, 8)
        Me.lstN8_0.Name = "lstN8_0"
        Me.lstN8_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN8_0.TabIndex = 442
        Me.lstN8_0.Visible = False
        '
        'lstN8_1
        '
        Me.lstN8_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_1.ItemHeight = 12
        Me.lstN8_1.Location = New System.Drawing.Point(220, 21)
        Me.lstN8_1.Name = "lstN8_1"
        Me.lstN8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN8_1.TabIndex = 442
        Me.lstN8_1.Visible = False
        '
        'lstN8_2
        '
        Me.lstN8_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_2.ItemHeight = 12
        Me.lstN8_2.Location = New System.Drawing.Point(220, 37)
        Me.lstN8_2.Name = "lstN8_2"
        Me.lstN8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN8_2.TabIndex = 442
        Me.lstN8_2.Visible = False
        '
        'lstN8_3
        '
        Me.lstN8_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_3.ItemHeight = 12
        Me.lstN8_3.Location = New System.Drawing.Point(220, 51)
        Me.lstN8_3.Name = "lstN8_3"
        Me.lstN8_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN8_3.TabIndex = 442
        Me.lstN8_3.Visible = False
        '
        'lstN8_4
        '
        Me.lstN8_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_4.ItemHeight = 12
        Me.lstN8_4.Location = New System.Drawing.Point(218, 68)
        Me.lstN8_4.Name = "lstN8_4"
        Me.lstN8_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN8_4.TabIndex = 442
        Me.lstN8_4.Visible = False
        '
        'lstN8_5
        '
        Me.lstN8_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_5.ItemHeight = 12
        Me.lstN8_5.Location = New System.Drawing.Point(220, 82)
        Me.lstN8_5.Name = "lstN8_5"
        Me.lstN8_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN8_5.TabIndex = 442
        Me.lstN8_5.Visible = False
        '
        'lstN8_6
        '
        Me.lstN8_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_6.ItemHeight = 12
        Me.lstN8_6.Location = New System.Drawing.Point(218, 97)
        Me.lstN8_6.Name = "lstN8_6"
        Me.lstN8_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN8_6.TabIndex = 442
        Me.lstN8_6.Visible = False
        '
        'lstN8_7
        '
        Me.lstN8_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN8_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN8_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN8_7.ItemHeight = 12
        Me.lstN8_7.Location = New System.Drawing.Point(218, 114)
        Me.lstN8_7.Name = "lstN8_7"
        Me.lstN8_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN8_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN8_7.TabIndex = 442
        Me.lstN8_7.Visible = False
        '
        'lstN9_ID_0
        '
        Me.lstN9_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_ID_0.ItemHeight = 12
        Me.lstN9_ID_0.Location = New System.Drawing.Point(232, 137)
        Me.lstN9_ID_0.Name = "lstN9_ID_0"
        Me.lstN9_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN9_ID_0.TabIndex = 442
        Me.lstN9_ID_0.Visible = False
        '
        'lstN9_ID_1
        '
        Me.lstN9_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_ID_1.ItemHeight = 12
        Me.lstN9_ID_1.Location = New System.Drawing.Point(232, 151)
        Me.lstN9_ID_1.Name = "lstN9_ID_1"
        Me.lstN9_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN9_ID_1.TabIndex = 442
        Me.lstN9_ID_1.Visible = False
        '
        'lstN9_ID_2
        '
        Me.lstN9_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_ID_2.ItemHeight = 12
        Me.lstN9_ID_2.Location = New System.Drawing.Point(232, 166)
        Me.lstN9_ID_2.Name = "lstN9_ID_2"
        Me.lstN9_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN9_ID_2.TabIndex = 442
        Me.lstN9_ID_2.Visible = False
        '
        'lstN9_ID_3
        '
        Me.lstN9_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_ID_3.ItemHeight = 12
        Me.lstN9_ID_3.Location = New System.Drawing.Point(232, 181)
        Me.lstN9_ID_3.Name = "lstN9_ID_3"
        Me.lstN9_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN9_ID_3.TabIndex = 442
        Me.lstN9_ID_3.Visible = False
        '
        'lstN9_ID_4
        '
        Me.lstN9_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_ID_4.ItemHeight = 12
        Me.lstN9_ID_4.Location = New System.Drawing.Point(232, 197)
        Me.lstN9_ID_4.Name = "lstN9_ID_4"
        Me.lstN9_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN9_ID_4.TabIndex = 442
        Me.lstN9_ID_4.Visible = False
        '
        'lstN9_ID_5
        '
        Me.lstN9_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_ID_5.ItemHeight = 12
        Me.lstN9_ID_5.Location = New System.Drawing.Point(232, 211)
        Me.lstN9_ID_5.Name = "lstN9_ID_5"
        Me.lstN9_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN9_ID_5.TabIndex = 442
        Me.lstN9_ID_5.Visible = False
        '
        'lstN9_ID_6
        '
        Me.lstN9_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_ID_6.ItemHeight = 12
        Me.lstN9_ID_6.Location = New System.Drawing.Point(232, 229)
        Me.lstN9_ID_6.Name = "lstN9_ID_6"
        Me.lstN9_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN9_ID_6.TabIndex = 442
        Me.lstN9_ID_6.Visible = False
        '
        'lstN9_ID_7
        '
        Me.lstN9_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_ID_7.ItemHeight = 12
        Me.lstN9_ID_7.Location = New System.Drawing.Point(232, 244)
        Me.lstN9_ID_7.Name = "lstN9_ID_7"
        Me.lstN9_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN9_ID_7.TabIndex = 442
        Me.lstN9_ID_7.Visible = False
        '
        'lstN9_0
        '
        Me.lstN9_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_0.ItemHeight = 12
        Me.lstN9_0.Location = New System.Drawing.Point(218, 133)
        Me.lstN9_0.Name = "lstN9_0"
        Me.lstN9_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN9_0.TabIndex = 442
        Me.lstN9_0.Visible = False
        '
        'lstN9_1
        '
        Me.lstN9_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_1.ItemHeight = 12
        Me.lstN9_1.Location = New System.Drawing.Point(220, 145)
        Me.lstN9_1.Name = "lstN9_1"
        Me.lstN9_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN9_1.TabIndex = 442
        Me.lstN9_1.Visible = False
        '
        'lstN9_2
        '
        Me.lstN9_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_2.ItemHeight = 12
        Me.lstN9_2.Location = New System.Drawing.Point(218, 160)
        Me.lstN9_2.Name = "lstN9_2"
        Me.lstN9_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN9_2.TabIndex = 442
        Me.lstN9_2.Visible = False
        '
        'lstN9_3
        '
        Me.lstN9_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_3.ItemHeight = 12
        Me.lstN9_3.Location = New System.Drawing.Point(218, 177)
        Me.lstN9_3.Name = "lstN9_3"
        Me.lstN9_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN9_3.TabIndex = 442
        Me.lstN9_3.Visible = False
        '
        'lstN9_4
        '
        Me.lstN9_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_4.ItemHeight = 12
        Me.lstN9_4.Location = New System.Drawing.Point(218, 194)
        Me.lstN9_4.Name = "lstN9_4"
        Me.lstN9_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN9_4.TabIndex = 442
        Me.lstN9_4.Visible = False
        '
        'lstN9_5
        '
        Me.lstN9_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_5.ItemHeight = 12
        Me.lstN9_5.Location = New System.Drawing.Point(218, 211)
        Me.lstN9_5.Name = "lstN9_5"
        Me.lstN9_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN9_5.TabIndex = 442
        Me.lstN9_5.Visible = False
        '
        'lstN9_6
        '
        Me.lstN9_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_6.ItemHeight = 12
        Me.lstN9_6.Location = New System.Drawing.Point(218, 228)
        Me.lstN9_6.Name = "lstN9_6"
        Me.lstN9_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN9_6.TabIndex = 442
        Me.lstN9_6.Visible = False
        '
        'lstN9_7
        '
        Me.lstN9_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN9_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN9_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN9_7.ItemHeight = 12
        Me.lstN9_7.Location = New System.Drawing.Point(218, 244)
        Me.lstN9_7.Name = "lstN9_7"
        Me.lstN9_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN9_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN9_7.TabIndex = 442
        Me.lstN9_7.Visible = False
        '
        'lstN10_ID_0
        '
        Me.lstN10_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN10_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN10_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN10_ID_0.ItemHeight = 12
        Me.lstN10_ID_0.Location = New System.Drawing.Point(232, 266)
        Me.lstN10_ID_0.Name = "lstN10_ID_0"
        Me.lstN10_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN10_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN10_ID_0.TabIndex = 442
        Me.lstN10_ID_0.Visible = False
        '
        'lstN10_ID_1
        '
        Me.lstN10_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN10_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN10_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN10_ID_1.ItemHeight = 12
    End Sub
#End Region
End Class
