Partial Class frmDuctMitu
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart14()
        Me.lstS18_ID_3.Visible = False
        '
        'lstS24_5
        '
        Me.lstS24_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_5.ItemHeight = 12
        Me.lstS24_5.Location = New System.Drawing.Point(191, 84)
        Me.lstS24_5.Name = "lstS24_5"
        Me.lstS24_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS24_5.TabIndex = 497
        Me.lstS24_5.Visible = False
        '
        'lstS20_ID_1
        '
        Me.lstS20_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS20_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS20_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS20_ID_1.ItemHeight = 12
        Me.lstS20_ID_1.Location = New System.Drawing.Point(123, 23)
        Me.lstS20_ID_1.Name = "lstS20_ID_1"
        Me.lstS20_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS20_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS20_ID_1.TabIndex = 573
        Me.lstS20_ID_1.Visible = False
        '
        'lstS24_4
        '
        Me.lstS24_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_4.ItemHeight = 12
        Me.lstS24_4.Location = New System.Drawing.Point(191, 67)
        Me.lstS24_4.Name = "lstS24_4"
        Me.lstS24_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS24_4.TabIndex = 496
        Me.lstS24_4.Visible = False
        '
        'lstS18_ID_2
        '
        Me.lstS18_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS18_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS18_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS18_ID_2.ItemHeight = 12
        Me.lstS18_ID_2.Location = New System.Drawing.Point(30, 294)
        Me.lstS18_ID_2.Name = "lstS18_ID_2"
        Me.lstS18_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS18_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS18_ID_2.TabIndex = 558
        Me.lstS18_ID_2.Visible = False
        '
        'lstS24_3
        '
        Me.lstS24_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_3.ItemHeight = 12
        Me.lstS24_3.Location = New System.Drawing.Point(191, 51)
        Me.lstS24_3.Name = "lstS24_3"
        Me.lstS24_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS24_3.TabIndex = 495
        Me.lstS24_3.Visible = False
        '
        'lstS22_ID_0
        '
        Me.lstS22_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS22_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS22_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS22_ID_0.ItemHeight = 12
        Me.lstS22_ID_0.Location = New System.Drawing.Point(123, 264)
        Me.lstS22_ID_0.Name = "lstS22_ID_0"
        Me.lstS22_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS22_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS22_ID_0.TabIndex = 588
        Me.lstS22_ID_0.Visible = False
        '
        'lstS24_2
        '
        Me.lstS24_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_2.ItemHeight = 12
        Me.lstS24_2.Location = New System.Drawing.Point(191, 38)
        Me.lstS24_2.Name = "lstS24_2"
        Me.lstS24_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS24_2.TabIndex = 494
        Me.lstS24_2.Visible = False
        '
        'lstS18_ID_1
        '
        Me.lstS18_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS18_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS18_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS18_ID_1.ItemHeight = 12
        Me.lstS18_ID_1.Location = New System.Drawing.Point(30, 279)
        Me.lstS18_ID_1.Name = "lstS18_ID_1"
        Me.lstS18_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS18_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS18_ID_1.TabIndex = 557
        Me.lstS18_ID_1.Visible = False
        '
        'lstS24_1
        '
        Me.lstS24_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_1.ItemHeight = 12
        Me.lstS24_1.Location = New System.Drawing.Point(191, 23)
        Me.lstS24_1.Name = "lstS24_1"
        Me.lstS24_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS24_1.TabIndex = 493
        Me.lstS24_1.Visible = False
        '
        'lstS20_ID_0
        '
        Me.lstS20_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS20_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS20_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS20_ID_0.ItemHeight = 12
        Me.lstS20_ID_0.Location = New System.Drawing.Point(123, 8)
        Me.lstS20_ID_0.Name = "lstS20_ID_0"
        Me.lstS20_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS20_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS20_ID_0.TabIndex = 572
        Me.lstS20_ID_0.Visible = False
        '
        'lstS24_0
        '
        Me.lstS24_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_0.ItemHeight = 12
        Me.lstS24_0.Location = New System.Drawing.Point(191, 8)
        Me.lstS24_0.Name = "lstS24_0"
        Me.lstS24_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS24_0.TabIndex = 492
        Me.lstS24_0.Visible = False
        '
        'lstS18_ID_0
        '
        Me.lstS18_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS18_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS18_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS18_ID_0.ItemHeight = 12
        Me.lstS18_ID_0.Location = New System.Drawing.Point(30, 264)
        Me.lstS18_ID_0.Name = "lstS18_ID_0"
        Me.lstS18_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS18_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS18_ID_0.TabIndex = 556
        Me.lstS18_ID_0.Visible = False
        '
        'lstS23_ID_4
        '
        Me.lstS23_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_ID_4.ItemHeight = 12
        Me.lstS23_ID_4.Location = New System.Drawing.Point(123, 451)
        Me.lstS23_ID_4.Name = "lstS23_ID_4"
        Me.lstS23_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS23_ID_4.TabIndex = 600
        Me.lstS23_ID_4.Visible = False
        '
        'lstS23_7
        '
        Me.lstS23_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_7.ItemHeight = 12
        Me.lstS23_7.Location = New System.Drawing.Point(96, 493)
        Me.lstS23_7.Name = "lstS23_7"
        Me.lstS23_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS23_7.TabIndex = 491
        Me.lstS23_7.Visible = False
        '
        'lstS26_ID_7
        '
        Me.lstS26_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS26_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS26_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS26_ID_7.ItemHeight = 12
        Me.lstS26_ID_7.Location = New System.Drawing.Point(211, 369)
        Me.lstS26_ID_7.Name = "lstS26_ID_7"
        Me.lstS26_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS26_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS26_ID_7.TabIndex = 627
        Me.lstS26_ID_7.Visible = False
        '
        'lstS23_6
        '
        Me.lstS23_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_6.ItemHeight = 12
        Me.lstS23_6.Location = New System.Drawing.Point(96, 481)
        Me.lstS23_6.Name = "lstS23_6"
        Me.lstS23_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS23_6.TabIndex = 490
        Me.lstS23_6.Visible = False
        '
        'lstS24_ID_5
        '
        Me.lstS24_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_ID_5.ItemHeight = 12
        Me.lstS24_ID_5.Location = New System.Drawing.Point(210, 84)
        Me.lstS24_ID_5.Name = "lstS24_ID_5"
        Me.lstS24_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS24_ID_5.TabIndex = 609
        Me.lstS24_ID_5.Visible = False
        '
        'lstS23_5
        '
        Me.lstS23_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_5.ItemHeight = 12
        Me.lstS23_5.Location = New System.Drawing.Point(96, 467)
        Me.lstS23_5.Name = "lstS23_5"
        Me.lstS23_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS23_5.TabIndex = 489
        Me.lstS23_5.Visible = False
        '
        'lstS23_ID_2
        '
        Me.lstS23_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_ID_2.ItemHeight = 12
        Me.lstS23_ID_2.Location = New System.Drawing.Point(123, 422)
        Me.lstS23_ID_2.Name = "lstS23_ID_2"
        Me.lstS23_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS23_ID_2.TabIndex = 598
        Me.lstS23_ID_2.Visible = False
        '
        'lstS23_4
        '
        Me.lstS23_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_4.ItemHeight = 12
        Me.lstS23_4.Location = New System.Drawing.Point(96, 450)
        Me.lstS23_4.Name = "lstS23_4"
        Me.lstS23_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS23_4.TabIndex = 488
        Me.lstS23_4.Visible = False
        '
        'lstS25_ID_6
        '
        Me.lstS25_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS25_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS25_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS25_ID_6.ItemHeight = 12
        Me.lstS25_ID_6.Location = New System.Drawing.Point(210, 230)
        Me.lstS25_ID_6.Name = "lstS25_ID_6"
        Me.lstS25_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS25_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS25_ID_6.TabIndex = 618
        Me.lstS25_ID_6.Visible = False
        '
        'lstS23_3
        '
        Me.lstS23_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_3.ItemHeight = 12
        Me.lstS23_3.Location = New System.Drawing.Point(96, 434)
        Me.lstS23_3.Name = "lstS23_3"
        Me.lstS23_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS23_3.TabIndex = 487
        Me.lstS23_3.Visible = False
        '
        'lstS23_ID_1
        '
        Me.lstS23_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_ID_1.ItemHeight = 12
        Me.lstS23_ID_1.Location = New System.Drawing.Point(123, 407)
        Me.lstS23_ID_1.Name = "lstS23_ID_1"
        Me.lstS23_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS23_ID_1.TabIndex = 597
        Me.lstS23_ID_1.Visible = False
        '
        'lstS23_2
        '
        Me.lstS23_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_2.ItemHeight = 12
        Me.lstS23_2.Location = New System.Drawing.Point(96, 421)
        Me.lstS23_2.Name = "lstS23_2"
        Me.lstS23_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS23_2.TabIndex = 486
        Me.lstS23_2.Visible = False
        '
        'lstS24_ID_4
        '
        Me.lstS24_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_ID_4.ItemHeight = 12
        Me.lstS24_ID_4.Location = New System.Drawing.Point(210, 67)
        Me.lstS24_ID_4.Name = "lstS24_ID_4"
        Me.lstS24_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS24_ID_4.TabIndex = 608
        Me.lstS24_ID_4.Visible = False
        '
        'lstS23_1
        '
        Me.lstS23_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_1.ItemHeight = 12
        Me.lstS23_1.Location = New System.Drawing.Point(96, 406)
        Me.lstS23_1.Name = "lstS23_1"
        Me.lstS23_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS23_1.TabIndex = 485
        Me.lstS23_1.Visible = False
        '
        'lstS23_ID_0
        '
        Me.lstS23_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_ID_0.ItemHeight = 12
        Me.lstS23_ID_0.Location = New System.Drawing.Point(123, 392)
        Me.lstS23_ID_0.Name = "lstS23_ID_0"
        Me.lstS23_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS23_ID_0.TabIndex = 596
        Me.lstS23_ID_0.Visible = False
        '
        'lstS23_0
        '
        Me.lstS23_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS23_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS23_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS23_0.ItemHeight = 12
        Me.lstS23_0.Location = New System.Drawing.Point(96, 391)
        Me.lstS23_0.Name = "lstS23_0"
        Me.lstS23_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS23_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS23_0.TabIndex = 484
        Me.lstS23_0.Visible = False
        '
        'lstS27_ID_7
        '
        Me.lstS27_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS27_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS27_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS27_ID_7.ItemHeight = 12
        Me.lstS27_ID_7.Location = New System.Drawing.Point(211, 494)
        Me.lstS27_ID_7.Name = "lstS27_ID_7"
        Me.lstS27_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS27_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS27_ID_7.TabIndex = 635
        Me.lstS27_ID_7.Visible = False
        '
        'lstS22_6
        '
        Me.lstS22_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS22_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS22_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS22_6.ItemHeight = 12
        Me.lstS22_6.Location = New System.Drawing.Point(96, 354)
        Me.lstS22_6.Name = "lstS22_6"
        Me.lstS22_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS22_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS22_6.TabIndex = 482
        Me.lstS22_6.Visible = False
        '
        'lstS24_ID_3
        '
        Me.lstS24_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_ID_3.ItemHeight = 12
        Me.lstS24_ID_3.Location = New System.Drawing.Point(210, 51)
        Me.lstS24_ID_3.Name = "lstS24_ID_3"
        Me.lstS24_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS24_ID_3.TabIndex = 607
        Me.lstS24_ID_3.Visible = False
        '
        'lstS22_5
        '
        Me.lstS22_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS22_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS22_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS22_5.ItemHeight = 12
        Me.lstS22_5.Location = New System.Drawing.Point(96, 340)
        Me.lstS22_5.Name = "lstS22_5"
        Me.lstS22_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS22_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS22_5.TabIndex = 481
        Me.lstS22_5.Visible = False
        '
        'lstS25_ID_5
        '
        Me.lstS25_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS25_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS25_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS25_ID_5.ItemHeight = 12
        Me.lstS25_ID_5.Location = New System.Drawing.Point(210, 216)
        Me.lstS25_ID_5.Name = "lstS25_ID_5"
        Me.lstS25_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS25_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS25_ID_5.TabIndex = 617
        Me.lstS25_ID_5.Visible = False
        '
        'lstS22_4
        '
        Me.lstS22_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS22_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS22_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS22_4.ItemHeight = 12
        Me.lstS22_4.Location = New System.Drawing.Point(96, 323)
        Me.lstS22_4.Name = "lstS22_4"
        Me.lstS22_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS22_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS22_4.TabIndex = 480
        Me.lstS22_4.Visible = False
        '
        'lstS24_ID_2
        '
        Me.lstS24_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_ID_2.ItemHeight = 12
        Me.lstS24_ID_2.Location = New System.Drawing.Point(210, 38)
        Me.lstS24_ID_2.Name = "lstS24_ID_2"
        Me.lstS24_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS24_ID_2.TabIndex = 606
        Me.lstS24_ID_2.Visible = False
        '
        'lstS22_3
        '
        Me.lstS22_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS22_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS22_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS22_3.ItemHeight = 12
        Me.lstS22_3.Location = New System.Drawing.Point(96, 307)
        Me.lstS22_3.Name = "lstS22_3"
        Me.lstS22_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS22_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS22_3.TabIndex = 479
        Me.lstS22_3.Visible = False
        '
        'lstS26_ID_6
        '
        Me.lstS26_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS26_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS26_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS26_ID_6.ItemHeight = 12
        Me.lstS26_ID_6.Location = New System.Drawing.Point(211, 357)
        Me.lstS26_ID_6.Name = "lstS26_ID_6"
        Me.lstS26_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS26_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS26_ID_6.TabIndex = 626
        Me.lstS26_ID_6.Visible = False
        '
        'lstS22_2
        '
        Me.lstS22_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS22_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS22_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS22_2.ItemHeight = 12
        Me.lstS22_2.Location = New System.Drawing.Point(96, 294)
        Me.lstS22_2.Name = "lstS22_2"
        Me.lstS22_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS22_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS22_2.TabIndex = 478
        Me.lstS22_2.Visible = False
        '
        'lstS24_ID_1
        '
        Me.lstS24_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_ID_1.ItemHeight = 12
        Me.lstS24_ID_1.Location = New System.Drawing.Point(210, 23)
        Me.lstS24_ID_1.Name = "lstS24_ID_1"
        Me.lstS24_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS24_ID_1.TabIndex = 605
        Me.lstS24_ID_1.Visible = False
        '
        'lstS22_1
        '
        Me.lstS22_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS22_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS22_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS22_1.ItemHeight = 12
        Me.lstS22_1.Location = New System.Drawing.Point(96, 279)
        Me.lstS22_1.Name = "lstS22_1"
        Me.lstS22_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS22_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS22_1.TabIndex = 477
        Me.lstS22_1.Visible = False
        '
        'lstS25_ID_4
        '
        Me.lstS25_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS25_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS25_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS25_ID_4.ItemHeight = 12
        Me.lstS25_ID_4.Location = New System.Drawing.Point(210, 199)
        Me.lstS25_ID_4.Name = "lstS25_ID_4"
        Me.lstS25_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS25_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS25_ID_4.TabIndex = 616
        Me.lstS25_ID_4.Visible = False
        '
        'lstS22_0
        '
        Me.lstS22_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS22_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS22_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS22_0.ItemHeight = 12
        Me.lstS22_0.Location = New System.Drawing.Point(96, 264)
        Me.lstS22_0.Name = "lstS22_0"
        Me.lstS22_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS22_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS22_0.TabIndex = 476
        Me.lstS22_0.Visible = False
        '
        'lstS24_ID_0
        '
        Me.lstS24_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS24_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS24_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS24_ID_0.ItemHeight = 12
        Me.lstS24_ID_0.Location = New System.Drawing.Point(210, 8)
        Me.lstS24_ID_0.Name = "lstS24_ID_0"
        Me.lstS24_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS24_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS24_ID_0.TabIndex = 604
        Me.lstS24_ID_0.Visible = False
        '
        'lstS30_ID_0
        '
        Me.lstS30_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_ID_0.ItemHeight = 12
        Me.lstS30_ID_0.Location = New System.Drawing.Point(296, 267)
        Me.lstS30_ID_0.Name = "lstS30_ID_0"
        Me.lstS30_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS30_ID_0.TabIndex = 652
        Me.lstS30_ID_0.Visible = False
        '
        'lstS25_ID_3
        '
        Me.lstS25_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS25_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS25_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS25_ID_3.ItemHeight = 12
        Me.lstS25_ID_3.Location = New System.Drawing.Point(210, 183)
        Me.lstS25_ID_3.Name = "lstS25_ID_3"
        Me.lstS25_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS25_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS25_ID_3.TabIndex = 615
        Me.lstS25_ID_3.Visible = False
        '
        'lstS17_2
        '
        Me.lstS17_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_2.ItemHeight = 12
        Me.lstS17_2.Location = New System.Drawing.Point(3, 170)
        Me.lstS17_2.Name = "lstS17_2"
        Me.lstS17_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS17_2.TabIndex = 24
        Me.lstS17_2.Visible = False
        '
        'lstS26_ID_5
        '
        Me.lstS26_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS26_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS26_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS26_ID_5.ItemHeight = 12
        Me.lstS26_ID_5.Location = New System.Drawing.Point(211, 343)
        Me.lstS26_ID_5.Name = "lstS26_ID_5"
        Me.lstS26_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS26_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS26_ID_5.TabIndex = 625
        Me.lstS26_ID_5.Visible = False
        '
        'lstS25_ID_2
        '
        Me.lstS25_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS25_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS25_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS25_ID_2.ItemHeight = 12
        Me.lstS25_ID_2.Location = New System.Drawing.Point(210, 170)
        Me.lstS25_ID_2.Name = "lstS25_ID_2"
        Me.lstS25_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS25_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS25_ID_2.TabIndex = 614
        Me.lstS25_ID_2.Visible = False
        '
        'lstS27_ID_6
        '
        Me.lstS27_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS27_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS27_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS27_ID_6.ItemHeight = 12
        Me.lstS27_ID_6.Location = New System.Drawing.Point(211, 482)
        Me.lstS27_ID_6.Name = "lstS27_ID_6"
        Me.lstS27_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS27_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS27_ID_6.TabIndex = 634
        Me.lstS27_ID_6.Visible = False
        '
        'lstS25_ID_1
        '
        Me.lstS25_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS25_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS25_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS25_ID_1.ItemHeight = 12
        Me.lstS25_ID_1.Location = New System.Drawing.Point(210, 155)
        Me.lstS25_ID_1.Name = "lstS25_ID_1"
        Me.lstS25_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS25_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS25_ID_1.TabIndex = 613
        Me.lstS25_ID_1.Visible = False
        '
        'lstS25_ID_0
        '
        Me.lstS25_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS25_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS25_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS25_ID_0.ItemHeight = 12
        Me.lstS25_ID_0.Location = New System.Drawing.Point(210, 140)
        Me.lstS25_ID_0.Name = "lstS25_ID_0"
        Me.lstS25_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS25_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS25_ID_0.TabIndex = 612
        Me.lstS25_ID_0.Visible = False
        '
        'lstS26_ID_4
        '
        Me.lstS26_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS26_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS26_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS26_ID_4.ItemHeight = 12
        Me.lstS26_ID_4.Location = New System.Drawing.Point(211, 326)
        Me.lstS26_ID_4.Name = "lstS26_ID_4"
        Me.lstS26_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS26_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS26_ID_4.TabIndex = 624
        Me.lstS26_ID_4.Visible = False
        '
        'lstS22_7
        '
        Me.lstS22_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS22_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS22_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS22_7.ItemHeight = 12
        Me.lstS22_7.Location = New System.Drawing.Point(96, 368)
        Me.lstS22_7.Name = "lstS22_7"
        Me.lstS22_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS22_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS22_7.TabIndex = 483
        Me.lstS22_7.Visible = False
        '
        'lstS29_ID_6
        '
        Me.lstS29_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS29_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS29_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS29_ID_6.ItemHeight = 12
        Me.lstS29_ID_6.Location = New System.Drawing.Point(296, 227)
        Me.lstS29_ID_6.Name = "lstS29_ID_6"
        Me.lstS29_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS29_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS29_ID_6.TabIndex = 650
        Me.lstS29_ID_6.Visible = False
        '
        'lstS26_ID_3
        '
        Me.lstS26_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS26_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS26_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS26_ID_3.ItemHeight = 12
        Me.lstS26_ID_3.Location = New System.Drawing.Point(211, 310)
        Me.lstS26_ID_3.Name = "lstS26_ID_3"
        Me.lstS26_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS26_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS26_ID_3.TabIndex = 623
        Me.lstS26_ID_3.Visible = False
        '
        'lstS27_ID_5
        '
        Me.lstS27_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS27_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS27_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS27_ID_5.ItemHeight = 12
        Me.lstS27_ID_5.Location = New System.Drawing.Point(211, 468)
        Me.lstS27_ID_5.Name = "lstS27_ID_5"
        Me.lstS27_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS27_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS27_ID_5.TabIndex = 633
        Me.lstS27_ID_5.Visible = False
        '
        'lstS26_ID_2
        '
        Me.lstS26_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS26_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS26_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS26_ID_2.ItemHeight = 12
        Me.lstS26_ID_2.Location = New System.Drawing.Point(211, 297)
        Me.lstS26_ID_2.Name = "lstS26_ID_2"
        Me.lstS26_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS26_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS26_ID_2.TabIndex = 622
        Me.lstS26_ID_2.Visible = False
        '
        'lstS30_ID_5
        '
        Me.lstS30_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_ID_5.ItemHeight = 12
        Me.lstS30_ID_5.Location = New System.Drawing.Point(296, 343)
        Me.lstS30_ID_5.Name = "lstS30_ID_5"
        Me.lstS30_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS30_ID_5.TabIndex = 657
        Me.lstS30_ID_5.Visible = False
        '
        'lstS26_ID_1
        '
        Me.lstS26_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS26_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS26_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS26_ID_1.ItemHeight = 12
        Me.lstS26_ID_1.Location = New System.Drawing.Point(211, 282)
        Me.lstS26_ID_1.Name = "lstS26_ID_1"
        Me.lstS26_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS26_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS26_ID_1.TabIndex = 621
        Me.lstS26_ID_1.Visible = False
        '
        'lstS21_6
        '
        Me.lstS21_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS21_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS21_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS21_6.ItemHeight = 12
        Me.lstS21_6.Location = New System.Drawing.Point(96, 230)
        Me.lstS21_6.Name = "lstS21_6"
        Me.lstS21_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS21_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS21_6.TabIndex = 474
        Me.lstS21_6.Visible = False
        '
        'lstS21_7
        '
        Me.lstS21_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS21_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS21_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS21_7.ItemHeight = 12
        Me.lstS21_7.Location = New System.Drawing.Point(96, 245)
        Me.lstS21_7.Name = "lstS21_7"
        Me.lstS21_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS21_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS21_7.TabIndex = 475
        Me.lstS21_7.Visible = False
        '
        'lstS21_5
        '
        Me.lstS21_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS21_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS21_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS21_5.ItemHeight = 12
        Me.lstS21_5.Location = New System.Drawing.Point(96, 216)
        Me.lstS21_5.Name = "lstS21_5"
        Me.lstS21_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS21_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS21_5.TabIndex = 473
        Me.lstS21_5.Visible = False
        '
        'lstS27_ID_4
        '
        Me.lstS27_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS27_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS27_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS27_ID_4.ItemHeight = 12
        Me.lstS27_ID_4.Location = New System.Drawing.Point(211, 451)
        Me.lstS27_ID_4.Name = "lstS27_ID_4"
        Me.lstS27_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS27_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS27_ID_4.TabIndex = 632
        Me.lstS27_ID_4.Visible = False
        '
        'lstS21_4
        '
        Me.lstS21_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS21_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS21_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS21_4.ItemHeight = 12
        Me.lstS21_4.Location = New System.Drawing.Point(96, 199)
        Me.lstS21_4.Name = "lstS21_4"
        Me.lstS21_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS21_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS21_4.TabIndex = 472
        Me.lstS21_4.Visible = False
        '
        'lstS26_ID_0
        '
        Me.lstS26_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS26_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS26_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS26_ID_0.ItemHeight = 12
        Me.lstS26_ID_0.Location = New System.Drawing.Point(211, 267)
        Me.lstS26_ID_0.Name = "lstS26_ID_0"
        Me.lstS26_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS26_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS26_ID_0.TabIndex = 620
        Me.lstS26_ID_0.Visible = False
        '
        'lstS21_3
        '
        Me.lstS21_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS21_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS21_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS21_3.ItemHeight = 12
        Me.lstS21_3.Location = New System.Drawing.Point(96, 183)
        Me.lstS21_3.Name = "lstS21_3"
        Me.lstS21_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS21_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS21_3.TabIndex = 471
        Me.lstS21_3.Visible = False
        '
        'lstS29_ID_5
        '
        Me.lstS29_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS29_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS29_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS29_ID_5.ItemHeight = 12
        Me.lstS29_ID_5.Location = New System.Drawing.Point(296, 213)
        Me.lstS29_ID_5.Name = "lstS29_ID_5"
        Me.lstS29_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS29_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS29_ID_5.TabIndex = 649
        Me.lstS29_ID_5.Visible = False
        '
        'lstS21_2
        '
        Me.lstS21_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS21_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS21_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS21_2.ItemHeight = 12
        Me.lstS21_2.Location = New System.Drawing.Point(96, 170)
        Me.lstS21_2.Name = "lstS21_2"
        Me.lstS21_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS21_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS21_2.TabIndex = 470
        Me.lstS21_2.Visible = False
        '
        'lstS27_ID_3
        '
        Me.lstS27_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS27_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS27_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS27_ID_3.ItemHeight = 12
        Me.lstS27_ID_3.Location = New System.Drawing.Point(211, 435)
        Me.lstS27_ID_3.Name = "lstS27_ID_3"
        Me.lstS27_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS27_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS27_ID_3.TabIndex = 631
        Me.lstS27_ID_3.Visible = False
        '
        'lstS21_1
        '
        Me.lstS21_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS21_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS21_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS21_1.ItemHeight = 12
        Me.lstS21_1.Location = New System.Drawing.Point(96, 155)
        Me.lstS21_1.Name = "lstS21_1"
        Me.lstS21_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS21_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS21_1.TabIndex = 469
        Me.lstS21_1.Visible = False
        '
        'lstS17_0
        '
        Me.lstS17_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS17_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS17_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS17_0.ItemHeight = 12
        Me.lstS17_0.Location = New System.Drawing.Point(4, 140)
        Me.lstS17_0.Name = "lstS17_0"
        Me.lstS17_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS17_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS17_0.TabIndex = 22
        Me.lstS17_0.Visible = False
        '
        'lstS21_0
        '
        Me.lstS21_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS21_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS21_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS21_0.ItemHeight = 12
        Me.lstS21_0.Location = New System.Drawing.Point(96, 140)
        Me.lstS21_0.Name = "lstS21_0"
        Me.lstS21_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS21_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS21_0.TabIndex = 468
        Me.lstS21_0.Visible = False
        '
        'lstS20_6
        '
        Me.lstS20_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS20_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS20_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS20_6.ItemHeight = 12
        Me.lstS20_6.Location = New System.Drawing.Point(96, 98)
        Me.lstS20_6.Name = "lstS20_6"
        Me.lstS20_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS20_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS20_6.TabIndex = 466
        Me.lstS20_6.Visible = False
        '
        'lstS20_7
        '
        Me.lstS20_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS20_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS20_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS20_7.ItemHeight = 12
        Me.lstS20_7.Location = New System.Drawing.Point(96, 114)
        Me.lstS20_7.Name = "lstS20_7"
        Me.lstS20_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS20_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS20_7.TabIndex = 467
        Me.lstS20_7.Visible = False
        '
        'lstS20_5
        '
        Me.lstS20_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS20_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS20_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS20_5.ItemHeight = 12
        Me.lstS20_5.Location = New System.Drawing.Point(96, 84)
        Me.lstS20_5.Name = "lstS20_5"
        Me.lstS20_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS20_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS20_5.TabIndex = 465
        Me.lstS20_5.Visible = False
        '
        'lstS27_ID_2
        '
        Me.lstS27_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS27_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS27_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS27_ID_2.ItemHeight = 12
        Me.lstS27_ID_2.Location = New System.Drawing.Point(211, 422)
        Me.lstS27_ID_2.Name = "lstS27_ID_2"
        Me.lstS27_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS27_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS27_ID_2.TabIndex = 630
        Me.lstS27_ID_2.Visible = False
        '
        'lstS20_4
        '
        Me.lstS20_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS20_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS20_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS20_4.ItemHeight = 12
        Me.lstS20_4.Location = New System.Drawing.Point(96, 67)
        Me.lstS20_4.Name = "lstS20_4"
        Me.lstS20_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS20_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS20_4.TabIndex = 464
        Me.lstS20_4.Visible = False
        '
        'lstS29_ID_4
        '
        Me.lstS29_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS29_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS29_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS29_ID_4.ItemHeight = 12
        Me.lstS29_ID_4.Location = New System.Drawing.Point(296, 196)
        Me.lstS29_ID_4.Name = "lstS29_ID_4"
        Me.lstS29_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS29_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS29_ID_4.TabIndex = 648
        Me.lstS29_ID_4.Visible = False
        '
        'lstS20_3
        '
        Me.lstS20_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS20_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS20_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS20_3.ItemHeight = 12
        Me.lstS20_3.Location = New System.Drawing.Point(96, 51)
        Me.lstS20_3.Name = "lstS20_3"
        Me.lstS20_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS20_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS20_3.TabIndex = 463
        Me.lstS20_3.Visible = False
        '
        'lstS27_ID_1
        '
        Me.lstS27_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS27_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS27_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS27_ID_1.ItemHeight = 12
        Me.lstS27_ID_1.Location = New System.Drawing.Point(211, 407)
        Me.lstS27_ID_1.Name = "lstS27_ID_1"
        Me.lstS27_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS27_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS27_ID_1.TabIndex = 629
        Me.lstS27_ID_1.Visible = False
        '
        'lstS20_2
        '
        Me.lstS20_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS20_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS20_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS20_2.ItemHeight = 12
        Me.lstS20_2.Location = New System.Drawing.Point(96, 38)
        Me.lstS20_2.Name = "lstS20_2"
        Me.lstS20_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS20_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS20_2.TabIndex = 462
        Me.lstS20_2.Visible = False
        '
        'lstS20_1
        '
        Me.lstS20_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS20_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS20_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS20_1.ItemHeight = 12
        Me.lstS20_1.Location = New System.Drawing.Point(96, 23)
        Me.lstS20_1.Name = "lstS20_1"
        Me.lstS20_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS20_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS20_1.TabIndex = 461
        Me.lstS20_1.Visible = False
        '
        'lstS20_0
        '
        Me.lstS20_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS20_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS20_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS20_0.ItemHeight = 12
        Me.lstS20_0.Location = New System.Drawing.Point(96, 8)
        Me.lstS20_0.Name = "lstS20_0"
        Me.lstS20_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS20_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS20_0.TabIndex = 460
        Me.lstS20_0.Visible = False
        '
        'lstS27_ID_0
        '
        Me.lstS27_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS27_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS27_ID_0.ForeColor = System.Drawing.SystemColors.WindowText

    End Sub
End Class
