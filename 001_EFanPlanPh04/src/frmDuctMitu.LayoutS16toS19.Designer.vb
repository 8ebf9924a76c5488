Partial Class frmDuctMitu
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart15()
        '
        'lstS27_ID_0
        '
        Me.lstS27_ID_0.ItemHeight = 12
        Me.lstS27_ID_0.Location = New System.Drawing.Point(211, 392)
        Me.lstS27_ID_0.Name = "lstS27_ID_0"
        Me.lstS27_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS27_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS27_ID_0.TabIndex = 628
        Me.lstS27_ID_0.Visible = False
        '
        'lstS28_ID_5
        '
        Me.lstS28_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS28_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS28_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS28_ID_5.ItemHeight = 12
        Me.lstS28_ID_5.Location = New System.Drawing.Point(296, 81)
        Me.lstS28_ID_5.Name = "lstS28_ID_5"
        Me.lstS28_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS28_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS28_ID_5.TabIndex = 641
        Me.lstS28_ID_5.Visible = False
        '
        'lstS29_ID_3
        '
        Me.lstS29_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS29_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS29_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS29_ID_3.ItemHeight = 12
        Me.lstS29_ID_3.Location = New System.Drawing.Point(296, 180)
        Me.lstS29_ID_3.Name = "lstS29_ID_3"
        Me.lstS29_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS29_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS29_ID_3.TabIndex = 647
        Me.lstS29_ID_3.Visible = False
        '
        'lstS30_ID_4
        '
        Me.lstS30_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_ID_4.ItemHeight = 12
        Me.lstS30_ID_4.Location = New System.Drawing.Point(296, 326)
        Me.lstS30_ID_4.Name = "lstS30_ID_4"
        Me.lstS30_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS30_ID_4.TabIndex = 656
        Me.lstS30_ID_4.Visible = False
        '
        'lstS29_ID_2
        '
        Me.lstS29_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS29_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS29_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS29_ID_2.ItemHeight = 12
        Me.lstS29_ID_2.Location = New System.Drawing.Point(296, 167)
        Me.lstS29_ID_2.Name = "lstS29_ID_2"
        Me.lstS29_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS29_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS29_ID_2.TabIndex = 646
        Me.lstS29_ID_2.Visible = False
        '
        'lstS17_4
        '
        Me.lstS17_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_4.ItemHeight = 12
        Me.lstS17_4.Location = New System.Drawing.Point(3, 199)
        Me.lstS17_4.Name = "lstS17_4"
        Me.lstS17_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS17_4.TabIndex = 375
        Me.lstS17_4.Visible = False
        '
        'lstS17_3
        '
        Me.lstS17_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_3.ItemHeight = 12
        Me.lstS17_3.Location = New System.Drawing.Point(3, 183)
        Me.lstS17_3.Name = "lstS17_3"
        Me.lstS17_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS17_3.TabIndex = 25
        Me.lstS17_3.Visible = False
        '
        'lstS17_6
        '
        Me.lstS17_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_6.ItemHeight = 12
        Me.lstS17_6.Location = New System.Drawing.Point(3, 230)
        Me.lstS17_6.Name = "lstS17_6"
        Me.lstS17_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS17_6.TabIndex = 425
        Me.lstS17_6.Visible = False
        '
        'lstS17_5
        '
        Me.lstS17_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_5.ItemHeight = 12
        Me.lstS17_5.Location = New System.Drawing.Point(3, 216)
        Me.lstS17_5.Name = "lstS17_5"
        Me.lstS17_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS17_5.TabIndex = 424
        Me.lstS17_5.Visible = False
        '
        'lstS28_ID_0
        '
        Me.lstS28_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS28_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS28_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS28_ID_0.ItemHeight = 12
        Me.lstS28_ID_0.Location = New System.Drawing.Point(311, 6)
        Me.lstS28_ID_0.Name = "lstS28_ID_0"
        Me.lstS28_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS28_ID_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS28_ID_0.TabIndex = 636
        Me.lstS28_ID_0.Visible = False
        '
        'lstS29_ID_1
        '
        Me.lstS29_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS29_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS29_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS29_ID_1.ItemHeight = 12
        Me.lstS29_ID_1.Location = New System.Drawing.Point(296, 152)
        Me.lstS29_ID_1.Name = "lstS29_ID_1"
        Me.lstS29_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS29_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS29_ID_1.TabIndex = 645
        Me.lstS29_ID_1.Visible = False
        '
        'lstS28_ID_6
        '
        Me.lstS28_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS28_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS28_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS28_ID_6.ItemHeight = 12
        Me.lstS28_ID_6.Location = New System.Drawing.Point(296, 93)
        Me.lstS28_ID_6.Name = "lstS28_ID_6"
        Me.lstS28_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS28_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS28_ID_6.TabIndex = 642
        Me.lstS28_ID_6.Visible = False
        '
        'lstS28_ID_3
        '
        Me.lstS28_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS28_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS28_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS28_ID_3.ItemHeight = 12
        Me.lstS28_ID_3.Location = New System.Drawing.Point(296, 54)
        Me.lstS28_ID_3.Name = "lstS28_ID_3"
        Me.lstS28_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS28_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS28_ID_3.TabIndex = 639
        Me.lstS28_ID_3.Visible = False
        '
        'lstS30_ID_3
        '
        Me.lstS30_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_ID_3.ItemHeight = 12
        Me.lstS30_ID_3.Location = New System.Drawing.Point(296, 310)
        Me.lstS30_ID_3.Name = "lstS30_ID_3"
        Me.lstS30_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS30_ID_3.TabIndex = 655
        Me.lstS30_ID_3.Visible = False
        '
        'lstS28_ID_1
        '
        Me.lstS28_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS28_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS28_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS28_ID_1.ItemHeight = 12
        Me.lstS28_ID_1.Location = New System.Drawing.Point(296, 23)
        Me.lstS28_ID_1.Name = "lstS28_ID_1"
        Me.lstS28_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS28_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS28_ID_1.TabIndex = 637
        Me.lstS28_ID_1.Visible = False
        '
        'lstS30_ID_2
        '
        Me.lstS30_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_ID_2.ItemHeight = 12
        Me.lstS30_ID_2.Location = New System.Drawing.Point(296, 296)
        Me.lstS30_ID_2.Name = "lstS30_ID_2"
        Me.lstS30_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS30_ID_2.TabIndex = 654
        Me.lstS30_ID_2.Visible = False
        '
        'lstS28_ID_4
        '
        Me.lstS28_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS28_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS28_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS28_ID_4.ItemHeight = 12
        Me.lstS28_ID_4.Location = New System.Drawing.Point(296, 68)
        Me.lstS28_ID_4.Name = "lstS28_ID_4"
        Me.lstS28_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS28_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS28_ID_4.TabIndex = 640
        Me.lstS28_ID_4.Visible = False
        '
        'lstS28_ID_2
        '
        Me.lstS28_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS28_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS28_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS28_ID_2.ItemHeight = 12
        Me.lstS28_ID_2.Location = New System.Drawing.Point(296, 38)
        Me.lstS28_ID_2.Name = "lstS28_ID_2"
        Me.lstS28_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS28_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS28_ID_2.TabIndex = 638
        Me.lstS28_ID_2.Visible = False
        '
        'lstS30_ID_1
        '
        Me.lstS30_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_ID_1.ItemHeight = 12
        Me.lstS30_ID_1.Location = New System.Drawing.Point(296, 282)
        Me.lstS30_ID_1.Name = "lstS30_ID_1"
        Me.lstS30_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS30_ID_1.TabIndex = 653
        Me.lstS30_ID_1.Visible = False
        '
        'lstS17_1
        '
        Me.lstS17_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_1.ItemHeight = 12
        Me.lstS17_1.Location = New System.Drawing.Point(2, 155)
        Me.lstS17_1.Name = "lstS17_1"
        Me.lstS17_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS17_1.TabIndex = 23
        Me.lstS17_1.Visible = False
        '
        'lstS19_7
        '
        Me.lstS19_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS19_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS19_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS19_7.ItemHeight = 12
        Me.lstS19_7.Location = New System.Drawing.Point(5, 493)
        Me.lstS19_7.Name = "lstS19_7"
        Me.lstS19_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS19_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS19_7.TabIndex = 459
        Me.lstS19_7.Visible = False
        '
        'lstS30_7
        '
        Me.lstS30_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_7.ItemHeight = 12
        Me.lstS30_7.Location = New System.Drawing.Point(285, 366)
        Me.lstS30_7.Name = "lstS30_7"
        Me.lstS30_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS30_7.TabIndex = 547
        Me.lstS30_7.Visible = False
        '
        'lstS19_6
        '
        Me.lstS19_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS19_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS19_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS19_6.ItemHeight = 12
        Me.lstS19_6.Location = New System.Drawing.Point(4, 481)
        Me.lstS19_6.Name = "lstS19_6"
        Me.lstS19_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS19_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS19_6.TabIndex = 458
        Me.lstS19_6.Visible = False
        '
        'lstS16_0
        '
        Me.lstS16_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_0.ItemHeight = 12
        Me.lstS16_0.Location = New System.Drawing.Point(4, 8)
        Me.lstS16_0.Name = "lstS16_0"
        Me.lstS16_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS16_0.TabIndex = 18
        Me.lstS16_0.Visible = False
        '
        'lstS19_5
        '
        Me.lstS19_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS19_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS19_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS19_5.ItemHeight = 12
        Me.lstS19_5.Location = New System.Drawing.Point(4, 467)
        Me.lstS19_5.Name = "lstS19_5"
        Me.lstS19_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS19_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS19_5.TabIndex = 457
        Me.lstS19_5.Visible = False
        '
        'lstS30_6
        '
        Me.lstS30_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_6.ItemHeight = 12
        Me.lstS30_6.Location = New System.Drawing.Point(285, 354)
        Me.lstS30_6.Name = "lstS30_6"
        Me.lstS30_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS30_6.TabIndex = 546
        Me.lstS30_6.Visible = False
        '
        'lstS19_4
        '
        Me.lstS19_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS19_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS19_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS19_4.ItemHeight = 12
        Me.lstS19_4.Location = New System.Drawing.Point(4, 450)
        Me.lstS19_4.Name = "lstS19_4"
        Me.lstS19_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS19_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS19_4.TabIndex = 456
        Me.lstS19_4.Visible = False
        '
        'lstS19_3
        '
        Me.lstS19_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS19_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS19_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS19_3.ItemHeight = 12
        Me.lstS19_3.Location = New System.Drawing.Point(4, 434)
        Me.lstS19_3.Name = "lstS19_3"
        Me.lstS19_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS19_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS19_3.TabIndex = 455
        Me.lstS19_3.Visible = False
        '
        'lstS30_5
        '
        Me.lstS30_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_5.ItemHeight = 12
        Me.lstS30_5.Location = New System.Drawing.Point(285, 340)
        Me.lstS30_5.Name = "lstS30_5"
        Me.lstS30_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS30_5.TabIndex = 545
        Me.lstS30_5.Visible = False
        '
        'lstS19_2
        '
        Me.lstS19_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS19_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS19_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS19_2.ItemHeight = 12
        Me.lstS19_2.Location = New System.Drawing.Point(4, 421)
        Me.lstS19_2.Name = "lstS19_2"
        Me.lstS19_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS19_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS19_2.TabIndex = 454
        Me.lstS19_2.Visible = False
        '
        'lstS16_1
        '
        Me.lstS16_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_1.ItemHeight = 12
        Me.lstS16_1.Location = New System.Drawing.Point(4, 23)
        Me.lstS16_1.Name = "lstS16_1"
        Me.lstS16_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS16_1.TabIndex = 19
        Me.lstS16_1.Visible = False
        '
        'lstS19_1
        '
        Me.lstS19_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS19_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS19_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS19_1.ItemHeight = 12
        Me.lstS19_1.Location = New System.Drawing.Point(4, 406)
        Me.lstS19_1.Name = "lstS19_1"
        Me.lstS19_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS19_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS19_1.TabIndex = 453
        Me.lstS19_1.Visible = False
        '
        'lstS30_4
        '
        Me.lstS30_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_4.ItemHeight = 12
        Me.lstS30_4.Location = New System.Drawing.Point(285, 323)
        Me.lstS30_4.Name = "lstS30_4"
        Me.lstS30_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS30_4.TabIndex = 544
        Me.lstS30_4.Visible = False
        '
        'lstS19_0
        '
        Me.lstS19_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS19_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS19_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS19_0.ItemHeight = 12
        Me.lstS19_0.Location = New System.Drawing.Point(4, 391)
        Me.lstS19_0.Name = "lstS19_0"
        Me.lstS19_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS19_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS19_0.TabIndex = 452
        Me.lstS19_0.Visible = False
        '
        'lstS18_7
        '
        Me.lstS18_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS18_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS18_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS18_7.ItemHeight = 12
        Me.lstS18_7.Location = New System.Drawing.Point(3, 368)
        Me.lstS18_7.Name = "lstS18_7"
        Me.lstS18_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS18_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS18_7.TabIndex = 451
        Me.lstS18_7.Visible = False
        '
        'lstS30_3
        '
        Me.lstS30_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_3.ItemHeight = 12
        Me.lstS30_3.Location = New System.Drawing.Point(285, 307)
        Me.lstS30_3.Name = "lstS30_3"
        Me.lstS30_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS30_3.TabIndex = 543
        Me.lstS30_3.Visible = False
        '
        'lstS16_2
        '
        Me.lstS16_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_2.ItemHeight = 12
        Me.lstS16_2.Location = New System.Drawing.Point(3, 38)
        Me.lstS16_2.Name = "lstS16_2"
        Me.lstS16_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS16_2.TabIndex = 20
        Me.lstS16_2.Visible = False
        '
        'lstS30_2
        '
        Me.lstS30_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_2.ItemHeight = 12
        Me.lstS30_2.Location = New System.Drawing.Point(285, 294)
        Me.lstS30_2.Name = "lstS30_2"
        Me.lstS30_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS30_2.TabIndex = 542
        Me.lstS30_2.Visible = False
        '
        'lstS30_1
        '
        Me.lstS30_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_1.ItemHeight = 12
        Me.lstS30_1.Location = New System.Drawing.Point(285, 279)
        Me.lstS30_1.Name = "lstS30_1"
        Me.lstS30_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS30_1.TabIndex = 541
        Me.lstS30_1.Visible = False
        '
        'lstS30_0
        '
        Me.lstS30_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_0.ItemHeight = 12
        Me.lstS30_0.Location = New System.Drawing.Point(285, 264)
        Me.lstS30_0.Name = "lstS30_0"
        Me.lstS30_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS30_0.TabIndex = 540
        Me.lstS30_0.Visible = False
        '
        'lstS18_0
        '
        Me.lstS18_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS18_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS18_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS18_0.ItemHeight = 12
        Me.lstS18_0.Location = New System.Drawing.Point(4, 264)
        Me.lstS18_0.Name = "lstS18_0"
        Me.lstS18_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS18_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS18_0.TabIndex = 444
        Me.lstS18_0.Visible = False
        '
        'lstS18_1
        '
        Me.lstS18_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS18_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS18_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS18_1.ItemHeight = 12
        Me.lstS18_1.Location = New System.Drawing.Point(4, 279)
        Me.lstS18_1.Name = "lstS18_1"
        Me.lstS18_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS18_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS18_1.TabIndex = 445
        Me.lstS18_1.Visible = False
        '
        'lstS18_2
        '
        Me.lstS18_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS18_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS18_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS18_2.ItemHeight = 12
        Me.lstS18_2.Location = New System.Drawing.Point(4, 294)
        Me.lstS18_2.Name = "lstS18_2"
        Me.lstS18_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS18_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS18_2.TabIndex = 446
        Me.lstS18_2.Visible = False
        '
        'lstS18_3
        '
        Me.lstS18_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS18_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS18_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS18_3.ItemHeight = 12
        Me.lstS18_3.Location = New System.Drawing.Point(4, 307)
        Me.lstS18_3.Name = "lstS18_3"
        Me.lstS18_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS18_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS18_3.TabIndex = 447
        Me.lstS18_3.Visible = False
        '
        'lstS18_4
        '
        Me.lstS18_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS18_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS18_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS18_4.ItemHeight = 12
        Me.lstS18_4.Location = New System.Drawing.Point(4, 323)
        Me.lstS18_4.Name = "lstS18_4"
        Me.lstS18_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS18_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS18_4.TabIndex = 448
        Me.lstS18_4.Visible = False
        '
        'lstS18_5
        '
        Me.lstS18_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS18_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS18_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS18_5.ItemHeight = 12
        Me.lstS18_5.Location = New System.Drawing.Point(4, 340)
        Me.lstS18_5.Name = "lstS18_5"
        Me.lstS18_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS18_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS18_5.TabIndex = 449
        Me.lstS18_5.Visible = False
        '
        'lstS18_6
        '
        Me.lstS18_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS18_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS18_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS18_6.ItemHeight = 12
        Me.lstS18_6.Location = New System.Drawing.Point(4, 354)
        Me.lstS18_6.Name = "lstS18_6"
        Me.lstS18_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS18_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS18_6.TabIndex = 450
        Me.lstS18_6.Visible = False
        '
        'lstS16_6
        '
        Me.lstS16_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_6.ItemHeight = 12
        Me.lstS16_6.Location = New System.Drawing.Point(3, 98)
        Me.lstS16_6.Name = "lstS16_6"
        Me.lstS16_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS16_6.TabIndex = 422
        Me.lstS16_6.Visible = False
        '
        'lstS16_4
        '
        Me.lstS16_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_4.ItemHeight = 12
        Me.lstS16_4.Location = New System.Drawing.Point(4, 67)
        Me.lstS16_4.Name = "lstS16_4"
        Me.lstS16_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS16_4.TabIndex = 376
        Me.lstS16_4.Visible = False
        '
        'lstS16_5
        '
        Me.lstS16_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_5.ItemHeight = 12
        Me.lstS16_5.Location = New System.Drawing.Point(5, 84)
        Me.lstS16_5.Name = "lstS16_5"
        Me.lstS16_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS16_5.TabIndex = 421
        Me.lstS16_5.Visible = False
        '
        'lstS16_7
        '
        Me.lstS16_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_7.ItemHeight = 12
        Me.lstS16_7.Location = New System.Drawing.Point(4, 114)
        Me.lstS16_7.Name = "lstS16_7"
        Me.lstS16_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS16_7.TabIndex = 423
        Me.lstS16_7.Visible = False
        '
        'lstS16_3
        '
        Me.lstS16_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_3.ItemHeight = 12
        Me.lstS16_3.Location = New System.Drawing.Point(3, 51)
        Me.lstS16_3.Name = "lstS16_3"
        Me.lstS16_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS16_3.TabIndex = 21
        Me.lstS16_3.Visible = False
        '
        'lstS17_7
        '
        Me.lstS17_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_7.ItemHeight = 12
        Me.lstS17_7.Location = New System.Drawing.Point(3, 242)
        Me.lstS17_7.Name = "lstS17_7"
        Me.lstS17_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS17_7.TabIndex = 426
        Me.lstS17_7.Visible = False
        '
        'lstS16_ID_1
        '
        Me.lstS16_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_ID_1.ItemHeight = 12
        Me.lstS16_ID_1.Location = New System.Drawing.Point(25, 25)
        Me.lstS16_ID_1.Name = "lstS16_ID_1"
        Me.lstS16_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS16_ID_1.TabIndex = 350
        Me.lstS16_ID_1.Visible = False
        '
        'lstS16_ID_2
        '
        Me.lstS16_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_ID_2.ItemHeight = 12
        Me.lstS16_ID_2.Location = New System.Drawing.Point(25, 38)
        Me.lstS16_ID_2.Name = "lstS16_ID_2"
        Me.lstS16_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS16_ID_2.TabIndex = 351
        Me.lstS16_ID_2.Visible = False
        '
        'lstS16_ID_3
        '
        Me.lstS16_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_ID_3.ItemHeight = 12
        Me.lstS16_ID_3.Location = New System.Drawing.Point(25, 51)
        Me.lstS16_ID_3.Name = "lstS16_ID_3"
        Me.lstS16_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS16_ID_3.TabIndex = 352
        Me.lstS16_ID_3.Visible = False
        '
        'lstS16_ID_4
        '
        Me.lstS16_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_ID_4.ItemHeight = 12
        Me.lstS16_ID_4.Location = New System.Drawing.Point(25, 67)
        Me.lstS16_ID_4.Name = "lstS16_ID_4"
        Me.lstS16_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS16_ID_4.TabIndex = 369
        Me.lstS16_ID_4.Visible = False
        '
        'lstS16_ID_5
        '
        Me.lstS16_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_ID_5.ItemHeight = 12
        Me.lstS16_ID_5.Location = New System.Drawing.Point(25, 84)
        Me.lstS16_ID_5.Name = "lstS16_ID_5"
        Me.lstS16_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS16_ID_5.TabIndex = 409
        Me.lstS16_ID_5.Visible = False
        '
        'lstS16_ID_6
        '
        Me.lstS16_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_ID_6.ItemHeight = 12
        Me.lstS16_ID_6.Location = New System.Drawing.Point(25, 98)
        Me.lstS16_ID_6.Name = "lstS16_ID_6"
        Me.lstS16_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS16_ID_6.TabIndex = 410
        Me.lstS16_ID_6.Visible = False
        '
        'lstS16_ID_7
        '
        Me.lstS16_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_ID_7.ItemHeight = 12
        Me.lstS16_ID_7.Location = New System.Drawing.Point(25, 114)
        Me.lstS16_ID_7.Name = "lstS16_ID_7"
        Me.lstS16_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS16_ID_7.TabIndex = 411
        Me.lstS16_ID_7.Visible = False
        '
        'lstS17_ID_3
        '
        Me.lstS17_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_ID_3.ItemHeight = 12
        Me.lstS17_ID_3.Location = New System.Drawing.Point(30, 183)
        Me.lstS17_ID_3.Name = "lstS17_ID_3"
        Me.lstS17_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS17_ID_3.TabIndex = 356
        Me.lstS17_ID_3.Visible = False
        '
        'lstS17_ID_4
        '
        Me.lstS17_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_ID_4.ItemHeight = 12
        Me.lstS17_ID_4.Location = New System.Drawing.Point(30, 199)
        Me.lstS17_ID_4.Name = "lstS17_ID_4"
        Me.lstS17_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS17_ID_4.TabIndex = 372
        Me.lstS17_ID_4.Visible = False
        '
        'lstS17_ID_5
        '
        Me.lstS17_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_ID_5.ItemHeight = 12
        Me.lstS17_ID_5.Location = New System.Drawing.Point(30, 216)
        Me.lstS17_ID_5.Name = "lstS17_ID_5"
        Me.lstS17_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS17_ID_5.TabIndex = 427
        Me.lstS17_ID_5.Visible = False
        '
        'lstS17_ID_6
        '
        Me.lstS17_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_ID_6.ItemHeight = 12
        Me.lstS17_ID_6.Location = New System.Drawing.Point(30, 230)
        Me.lstS17_ID_6.Name = "lstS17_ID_6"
        Me.lstS17_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS17_ID_6.TabIndex = 428
        Me.lstS17_ID_6.Visible = False
        '
        'lstS17_ID_7
        '
        Me.lstS17_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_ID_7.ItemHeight = 12
        Me.lstS17_ID_7.Location = New System.Drawing.Point(30, 242)
        Me.lstS17_ID_7.Name = "lstS17_ID_7"
        Me.lstS17_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS17_ID_7.TabIndex = 429
        Me.lstS17_ID_7.Visible = False
        '
        'lstS17_ID_2
        '
        Me.lstS17_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_ID_2.ItemHeight = 12
        Me.lstS17_ID_2.Location = New System.Drawing.Point(30, 166)
        Me.lstS17_ID_2.Name = "lstS17_ID_2"
        Me.lstS17_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS17_ID_2.TabIndex = 355
        Me.lstS17_ID_2.Visible = False
        '
        'lstS17_ID_0
        '
        Me.lstS17_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_ID_0.ItemHeight = 12
        Me.lstS17_ID_0.Location = New System.Drawing.Point(32, 140)
        Me.lstS17_ID_0.Name = "lstS17_ID_0"
        Me.lstS17_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS17_ID_0.TabIndex = 353
        Me.lstS17_ID_0.Visible = False
        '
        'lstS17_ID_1
        '
        Me.lstS17_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_ID_1.ItemHeight = 12
        Me.lstS17_ID_1.Location = New System.Drawing.Point(32, 155)
        Me.lstS17_ID_1.Name = "lstS17_ID_1"
        Me.lstS17_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS17_ID_1.TabIndex = 354
        Me.lstS17_ID_1.Visible = False
        '
        'lstS16_ID_0
        '
        Me.lstS16_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS16_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS16_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS16_ID_0.ItemHeight = 12
        Me.lstS16_ID_0.Location = New System.Drawing.Point(25, 8)
        Me.lstS16_ID_0.Name = "lstS16_ID_0"
        Me.lstS16_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS16_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS16_ID_0.TabIndex = 349
        Me.lstS16_ID_0.Visible = False
        '
        'flexHontaiOut
        '
        Me.flexHontaiOut.ColumnInfo = "10,1,0,0,0,80,Columns:"
        Me.flexHontaiOut.Location = New System.Drawing.Point(623, 400)
        Me.flexHontaiOut.Name = "flexHontaiOut"
        Me.flexHontaiOut.Rows.DefaultSize = 16
        Me.flexHontaiOut.Size = New System.Drawing.Size(49, 29)
        Me.flexHontaiOut.TabIndex = 672
        Me.flexHontaiOut.Visible = False
        '
        'Pan_N2
        '
        Me.Pan_N2.Controls.Add(Me.lstN46_ID_0)
        Me.Pan_N2.Controls.Add(Me.lstN46_ID_1)
        Me.Pan_N2.Controls.Add(Me.lstN46_ID_2)
        Me.Pan_N2.Controls.Add(Me.lstN46_ID_3)
        Me.Pan_N2.Controls.Add(Me.lstN46_ID_4)
        Me.Pan_N2.Controls.Add(Me.lstN46_ID_5)
        Me.Pan_N2.Controls.Add(Me.lstN46_ID_6)
        Me.Pan_N2.Controls.Add(Me.lstN46_ID_7)
        Me.Pan_N2.Controls.Add(Me.lstN46_0)
        Me.Pan_N2.Controls.Add(Me.lstN46_1)
        Me.Pan_N2.Controls.Add(Me.lstN46_2)
        Me.Pan_N2.Controls.Add(Me.lstN46_3)
        Me.Pan_N2.Controls.Add(Me.lstN46_4)
        Me.Pan_N2.Controls.Add(Me.lstN46_5)
        Me.Pan_N2.Controls.Add(Me.lstN46_6)
        Me.Pan_N2.Controls.Add(Me.lstN46_7)
        Me.Pan_N2.Controls.Add(Me.lstN45_ID_0)
        Me.Pan_N2.Controls.Add(Me.lstN45_ID_1)
        Me.Pan_N2.Controls.Add(Me.lstN45_ID_2)
        Me.Pan_N2.Controls.Add(Me.lstN45_ID_3)
        Me.Pan_N2.Controls.Add(Me.lstN45_ID_4)
        Me.Pan_N2.Controls.Add(Me.lstN45_ID_5)
        Me.Pan_N2.Controls.Add(Me.lstN45_ID_6)
        Me.Pan_N2.Controls.Add(Me.lstN45_ID_7)
        Me.Pan_N2.Controls.Add(Me.lstN45_0)
        Me.Pan_N2.Controls.Add(Me.lstN45_1)
        Me.Pan_N2.Controls.Add(Me.lstN45_2)
        Me.Pan_N2.Controls.Add(Me.lstN45_3)
        Me.Pan_N2.Controls.Add(Me.lstN45_4)
        Me.Pan_N2.Controls.Add(Me.lstN45_5)
        Me.Pan_N2.Controls.Add(Me.lstN45_6)
        Me.Pan_N2.Controls.Add(Me.lstN45_7)
        Me.Pan_N2.Controls.Add(Me.lstN44_ID_0)
        Me.Pan_N2.Controls.Add(Me.lstN44_ID_1)
        Me.Pan_N2.Controls.Add(Me.lstN44_ID_2)
        Me.Pan_N2.Controls.Add(Me.lstN44_ID_3)
        Me.Pan_N2.Controls.Add(Me.lstN44_ID_4)
        Me.Pan_N2.Controls.Add(Me.lstN44_ID_5)
        Me.Pan_N2.Controls.Add(Me.lstN44_ID_6)
        Me.Pan_N2.Controls.Add(Me.lstN44_ID_7)
        Me.Pan_N2.Controls.Add(Me.lstN44_0)
        Me.Pan_N2.Controls.Add(Me.lstN44_1)
        Me.Pan_N2.Controls.Add(Me.lstN44_2)
        Me.Pan_N2.Controls.Add(Me.lstN44_3)
        Me.Pan_N2.Controls.Add(Me.lstN44_4)
        Me.Pan_N2.Controls.Add(Me.lstN44_5)
        Me.Pan_N2.Controls.Add(Me.lstN44_6)
        Me.Pan_N2.Controls.Add(Me.lstN44_7)
        Me.Pan_N2.Controls.Add(Me.lstN50_ID_0)
        Me.Pan_N2.Controls.Add(Me.lstN50_ID_1)
        Me.Pan_N2.Controls.Add(Me.lstN50_ID_2)
        Me.Pan_N2.Controls.Add(Me.lstN50_ID_3)
        Me.Pan_N2.Controls.Add(Me.lstN50_ID_4)
        Me.Pan_N2.Controls.Add(Me.lstN50_ID_5)
        Me.Pan_N2.Controls.Add(Me.lstN50_ID_6)
        Me.Pan_N2.Controls.Add(Me.lstN50_ID_7)
        Me.Pan_N2.Controls.Add(Me.lstN50_0)
        Me.Pan_N2.Controls.Add(Me.lstN50_1)
        Me.Pan_N2.Controls.Add(Me.lstN50_2)
        Me.Pan_N2.Controls.Add(Me.lstN50_3)
        Me.Pan_N2.Controls.Add(Me.lstN50_4)
        Me.Pan_N2.Controls.Add(Me.lstN50_5)
        Me.Pan_N2.Controls.Add(Me.lstN50_6)
        Me.Pan_N2.Controls.Add(Me.lstN50_7)
        Me.Pan_N2.Controls.Add(Me.lstN43_ID_0)
        Me.Pan_N2.Controls.Add(Me.lstN43_ID_1)
        Me.Pan_N2.Controls.Add(Me.lstN43_ID_2)
        Me.Pan_N2.Controls.Add(Me.lstN43_ID_3)
        Me.Pan_N2.Controls.Add(Me.lstN43_ID_4)
        Me.Pan_N2.Controls.Add(Me.lstN43_ID_5)
        Me.Pan_N2.Controls.Add(Me.lstN43_ID_6)
        Me.Pan_N2.Controls.Add(Me.lstN43_ID_7)
        Me.Pan_N2.Controls.Add(Me.lstN43_0)
        Me.Pan_N2.Controls.Add(Me.lstN43_1)
        Me.Pan_N2.Controls.Add(Me.lstN43_2)
        Me.Pan_N2.Controls.Add(Me.lstN43_3)
        Me.Pan_N2.Controls.Add(Me.lstN43_4)
        Me.Pan_N2.Controls.Add(Me.lstN43_5)
        Me.Pan_N2.Controls.Add(Me.lstN43_6)
        Me.Pan_N2.Controls.Add(Me.lstN43_7)
        Me.Pan_N2.Controls.Add(Me.lstN31_5)
        Me.Pan_N2.Controls.Add(Me.lstN36_ID_0)
        Me.Pan_N2.Controls.Add(Me.lstN36_ID_1)
        Me.Pan_N2.Controls.Add(Me.lstN36_ID_2)
        Me.Pan_N2.Controls.Add(Me.lstN36_ID_3)
        Me.Pan_N2.Controls.Add(Me.lstN36_ID_4)
        Me.Pan_N2.Controls.Add(Me.lstN36_ID_5)
        Me.Pan_N2.Controls.Add(Me.lstN36_ID_6)
        Me.Pan_N2.Controls.Add(Me.lstN36_ID_7)
        Me.Pan_N2.Controls.Add(Me.lstN36_0)
        Me.Pan_N2.Controls.Add(Me.lstN36_1)
        Me.Pan_N2.Controls.Add(Me.lstN36_2)
        Me.Pan_N2.Controls.Add(Me.lstN36_3)
        Me.Pan_N2.Controls.Add(Me.lstN36_4)
        Me.Pan_N2.Controls.Add(Me.lstN36_5)
        Me.Pan_N2.Controls.Add(Me.lstN36_6)
        Me.Pan_N2.Controls.Add(Me.lstN36_7)
        Me.Pan_N2.Controls.Add(Me.lstN37_ID_0)
        Me.Pan_N2.Controls.Add(Me.lstN37_ID_1)
        Me.Pan_N2.Controls.Add(Me.lstN37_ID_2)
        Me.Pan_N2.Controls.Add(Me.lstN37_ID_3)
        Me.Pan_N2.Controls.Add(Me.lstN37_ID_4)
        Me.Pan_N2.Controls.Add(Me.lstN37_ID_5)
        Me.Pan_N2.Controls.Add(Me.lstN37_ID_6)
        Me.Pan_N2.Controls.Add(Me.lstN37_ID_7)
        Me.Pan_N2.Controls.Add(Me.lstN37_0)
        Me.Pan_N2.Controls.Add(Me.lstN37_1)
        Me.Pan_N2.Controls.Add(Me.lstN37_2)
        Me.Pan_N2.Controls.Add(Me.lstN37_3)
        Me.Pan_N2.Controls.Add(Me.lstN37_4)
        Me.Pan_N2.Controls.Add(Me.lstN37_5)
        Me.Pan_N2.Controls.Add(Me.lstN37_6)
        Me.Pan_N2.Controls.Add(Me.lstN37_7)
        Me.Pan_N2.Controls.Add(Me.lstN38_ID_0)
        Me.Pan_N2.Controls.Add(Me.lstN38_ID_1)
        Me.Pan_N2.Controls.Add(Me.lstN38_ID_2)
        Me.Pan_N2.Controls.Add(Me.lstN38_ID_3)
        Me.Pan_N2.Controls.Add(Me.lstN38_ID_4)
        Me.Pan_N2.Controls.Add(Me.lstN38_ID_5)
        Me.Pan_N2.Controls.Add(Me.lstN38_ID_6)
        Me.Pan_N2.Controls.Add(Me.lstN38_ID_7)
        Me.Pan_N2.Controls.Add(Me.lstN38_0)
        Me.Pan_N2.Controls.Add(Me.lstN38_1)
        Me.Pan_N2.Controls.Add(Me.lstN38_2)
        Me.Pan_N2.Controls.Add(Me.lstN38_3)
        Me.Pan_N2.Controls.Add(Me.lstN38_4)
        Me.Pan_N2.Controls.Add(Me.lstN38_5)
        Me.Pan_N2.Controls.Add(Me.lstN38_6)
        Me.Pan_N2.Controls.Add(Me.lstN38_7)
        Me.Pan_N2.Controls.Add(Me.lstN39_ID_0)
        Me.Pan_N2.Controls.Add(Me.lstN39_ID_1)
        Me.Pan_N2.Controls.Add(Me.lstN39_ID_2)
        Me.Pan_N2.Controls.Add(Me.lstN39_ID_3)
        Me.Pan_N2.Controls.Add(Me.lstN39_ID_4)
    End Sub
End Class
