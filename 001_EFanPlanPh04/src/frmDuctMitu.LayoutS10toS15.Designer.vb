Partial Class frmDuctMitu
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.lstS10_5.Location = New System.Drawing.Point(194, 340)
        Me.lstS10_5.Name = "lstS10_5"
        Me.lstS10_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS10_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS10_5.TabIndex = 521
        Me.lstS10_5.Visible = False
        '
        'lstS10_4
        '
        Me.lstS10_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS10_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS10_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS10_4.ItemHeight = 12
        Me.lstS10_4.Location = New System.Drawing.Point(194, 323)
        Me.lstS10_4.Name = "lstS10_4"
        Me.lstS10_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS10_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS10_4.TabIndex = 520
        Me.lstS10_4.Visible = False
        '
        'lstS10_3
        '
        Me.lstS10_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS10_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS10_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS10_3.ItemHeight = 12
        Me.lstS10_3.Location = New System.Drawing.Point(194, 307)
        Me.lstS10_3.Name = "lstS10_3"
        Me.lstS10_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS10_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS10_3.TabIndex = 519
        Me.lstS10_3.Visible = False
        '
        'lstS10_2
        '
        Me.lstS10_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS10_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS10_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS10_2.ItemHeight = 12
        Me.lstS10_2.Location = New System.Drawing.Point(194, 294)
        Me.lstS10_2.Name = "lstS10_2"
        Me.lstS10_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS10_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS10_2.TabIndex = 518
        Me.lstS10_2.Visible = False
        '
        'lstS10_1
        '
        Me.lstS10_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS10_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS10_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS10_1.ItemHeight = 12
        Me.lstS10_1.Location = New System.Drawing.Point(194, 279)
        Me.lstS10_1.Name = "lstS10_1"
        Me.lstS10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS10_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS10_1.TabIndex = 517
        Me.lstS10_1.Visible = False
        '
        'lstS10_0
        '
        Me.lstS10_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS10_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS10_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS10_0.ItemHeight = 12
        Me.lstS10_0.Location = New System.Drawing.Point(194, 264)
        Me.lstS10_0.Name = "lstS10_0"
        Me.lstS10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS10_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS10_0.TabIndex = 516
        Me.lstS10_0.Visible = False
        '
        'lstS11_7
        '
        Me.lstS11_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS11_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS11_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS11_7.ItemHeight = 12
        Me.lstS11_7.Location = New System.Drawing.Point(191, 494)
        Me.lstS11_7.Name = "lstS11_7"
        Me.lstS11_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS11_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS11_7.TabIndex = 531
        Me.lstS11_7.Visible = False
        '
        'lstS11_6
        '
        Me.lstS11_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS11_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS11_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS11_6.ItemHeight = 12
        Me.lstS11_6.Location = New System.Drawing.Point(191, 482)
        Me.lstS11_6.Name = "lstS11_6"
        Me.lstS11_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS11_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS11_6.TabIndex = 530
        Me.lstS11_6.Visible = False
        '
        'lstS11_5
        '
        Me.lstS11_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS11_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS11_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS11_5.ItemHeight = 12
        Me.lstS11_5.Location = New System.Drawing.Point(191, 468)
        Me.lstS11_5.Name = "lstS11_5"
        Me.lstS11_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS11_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS11_5.TabIndex = 529
        Me.lstS11_5.Visible = False
        '
        'lstS11_4
        '
        Me.lstS11_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS11_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS11_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS11_4.ItemHeight = 12
        Me.lstS11_4.Location = New System.Drawing.Point(191, 451)
        Me.lstS11_4.Name = "lstS11_4"
        Me.lstS11_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS11_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS11_4.TabIndex = 528
        Me.lstS11_4.Visible = False
        '
        'lstS11_3
        '
        Me.lstS11_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS11_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS11_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS11_3.ItemHeight = 12
        Me.lstS11_3.Location = New System.Drawing.Point(191, 435)
        Me.lstS11_3.Name = "lstS11_3"
        Me.lstS11_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS11_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS11_3.TabIndex = 527
        Me.lstS11_3.Visible = False
        '
        'lstS11_2
        '
        Me.lstS11_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS11_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS11_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS11_2.ItemHeight = 12
        Me.lstS11_2.Location = New System.Drawing.Point(191, 422)
        Me.lstS11_2.Name = "lstS11_2"
        Me.lstS11_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS11_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS11_2.TabIndex = 526
        Me.lstS11_2.Visible = False
        '
        'lstS11_1
        '
        Me.lstS11_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS11_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS11_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS11_1.ItemHeight = 12
        Me.lstS11_1.Location = New System.Drawing.Point(191, 407)
        Me.lstS11_1.Name = "lstS11_1"
        Me.lstS11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS11_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS11_1.TabIndex = 525
        Me.lstS11_1.Visible = False
        '
        'lstS11_0
        '
        Me.lstS11_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS11_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS11_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS11_0.ItemHeight = 12
        Me.lstS11_0.Location = New System.Drawing.Point(191, 392)
        Me.lstS11_0.Name = "lstS11_0"
        Me.lstS11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS11_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS11_0.TabIndex = 524
        Me.lstS11_0.Visible = False
        '
        'lstS12_7
        '
        Me.lstS12_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS12_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS12_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS12_7.ItemHeight = 12
        Me.lstS12_7.Location = New System.Drawing.Point(285, 110)
        Me.lstS12_7.Name = "lstS12_7"
        Me.lstS12_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS12_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS12_7.TabIndex = 539
        Me.lstS12_7.Visible = False
        '
        'lstS12_6
        '
        Me.lstS12_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS12_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS12_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS12_6.ItemHeight = 12
        Me.lstS12_6.Location = New System.Drawing.Point(285, 98)
        Me.lstS12_6.Name = "lstS12_6"
        Me.lstS12_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS12_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS12_6.TabIndex = 538
        Me.lstS12_6.Visible = False
        '
        'lstS12_5
        '
        Me.lstS12_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS12_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS12_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS12_5.ItemHeight = 12
        Me.lstS12_5.Location = New System.Drawing.Point(285, 84)
        Me.lstS12_5.Name = "lstS12_5"
        Me.lstS12_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS12_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS12_5.TabIndex = 537
        Me.lstS12_5.Visible = False
        '
        'lstS12_4
        '
        Me.lstS12_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS12_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS12_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS12_4.ItemHeight = 12
        Me.lstS12_4.Location = New System.Drawing.Point(285, 67)
        Me.lstS12_4.Name = "lstS12_4"
        Me.lstS12_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS12_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS12_4.TabIndex = 536
        Me.lstS12_4.Visible = False
        '
        'lstS12_3
        '
        Me.lstS12_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS12_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS12_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS12_3.ItemHeight = 12
        Me.lstS12_3.Location = New System.Drawing.Point(285, 51)
        Me.lstS12_3.Name = "lstS12_3"
        Me.lstS12_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS12_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS12_3.TabIndex = 535
        Me.lstS12_3.Visible = False
        '
        'lstS12_2
        '
        Me.lstS12_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS12_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS12_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS12_2.ItemHeight = 12
        Me.lstS12_2.Location = New System.Drawing.Point(285, 38)
        Me.lstS12_2.Name = "lstS12_2"
        Me.lstS12_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS12_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS12_2.TabIndex = 534
        Me.lstS12_2.Visible = False
        '
        'lstS12_1
        '
        Me.lstS12_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS12_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS12_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS12_1.ItemHeight = 12
        Me.lstS12_1.Location = New System.Drawing.Point(285, 23)
        Me.lstS12_1.Name = "lstS12_1"
        Me.lstS12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS12_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS12_1.TabIndex = 533
        Me.lstS12_1.Visible = False
        '
        'lstS12_0
        '
        Me.lstS12_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS12_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS12_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS12_0.ItemHeight = 12
        Me.lstS12_0.Location = New System.Drawing.Point(285, 8)
        Me.lstS12_0.Name = "lstS12_0"
        Me.lstS12_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS12_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS12_0.TabIndex = 532
        Me.lstS12_0.Visible = False
        '
        'lstS14_7
        '
        Me.lstS14_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS14_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS14_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS14_7.ItemHeight = 12
        Me.lstS14_7.Location = New System.Drawing.Point(285, 366)
        Me.lstS14_7.Name = "lstS14_7"
        Me.lstS14_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS14_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS14_7.TabIndex = 547
        Me.lstS14_7.Visible = False
        '
        'lstS14_6
        '
        Me.lstS14_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS14_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS14_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS14_6.ItemHeight = 12
        Me.lstS14_6.Location = New System.Drawing.Point(285, 354)
        Me.lstS14_6.Name = "lstS14_6"
        Me.lstS14_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS14_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS14_6.TabIndex = 546
        Me.lstS14_6.Visible = False
        '
        'lstS14_5
        '
        Me.lstS14_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS14_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS14_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS14_5.ItemHeight = 12
        Me.lstS14_5.Location = New System.Drawing.Point(285, 340)
        Me.lstS14_5.Name = "lstS14_5"
        Me.lstS14_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS14_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS14_5.TabIndex = 545
        Me.lstS14_5.Visible = False
        '
        'lstS14_4
        '
        Me.lstS14_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS14_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS14_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS14_4.ItemHeight = 12
        Me.lstS14_4.Location = New System.Drawing.Point(285, 323)
        Me.lstS14_4.Name = "lstS14_4"
        Me.lstS14_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS14_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS14_4.TabIndex = 544
        Me.lstS14_4.Visible = False
        '
        'lstS14_3
        '
        Me.lstS14_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS14_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS14_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS14_3.ItemHeight = 12
        Me.lstS14_3.Location = New System.Drawing.Point(285, 307)
        Me.lstS14_3.Name = "lstS14_3"
        Me.lstS14_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS14_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS14_3.TabIndex = 543
        Me.lstS14_3.Visible = False
        '
        'lstS14_2
        '
        Me.lstS14_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS14_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS14_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS14_2.ItemHeight = 12
        Me.lstS14_2.Location = New System.Drawing.Point(285, 294)
        Me.lstS14_2.Name = "lstS14_2"
        Me.lstS14_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS14_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS14_2.TabIndex = 542
        Me.lstS14_2.Visible = False
        '
        'lstS14_1
        '
        Me.lstS14_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS14_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS14_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS14_1.ItemHeight = 12
        Me.lstS14_1.Location = New System.Drawing.Point(285, 279)
        Me.lstS14_1.Name = "lstS14_1"
        Me.lstS14_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS14_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS14_1.TabIndex = 541
        Me.lstS14_1.Visible = False
        '
        'lstS14_0
        '
        Me.lstS14_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS14_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS14_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS14_0.ItemHeight = 12
        Me.lstS14_0.Location = New System.Drawing.Point(285, 264)
        Me.lstS14_0.Name = "lstS14_0"
        Me.lstS14_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS14_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS14_0.TabIndex = 540
        Me.lstS14_0.Visible = False
        '
        'lstS15_7
        '
        Me.lstS15_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS15_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS15_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS15_7.ItemHeight = 12
        Me.lstS15_7.Location = New System.Drawing.Point(285, 494)
        Me.lstS15_7.Name = "lstS15_7"
        Me.lstS15_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS15_7.Size = New System.Drawing.Size(50, 16)
        Me.lstS15_7.TabIndex = 555
        Me.lstS15_7.Visible = False
        '
        'lstS15_6
        '
        Me.lstS15_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS15_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS15_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS15_6.ItemHeight = 12
        Me.lstS15_6.Location = New System.Drawing.Point(285, 482)
        Me.lstS15_6.Name = "lstS15_6"
        Me.lstS15_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS15_6.Size = New System.Drawing.Size(50, 16)
        Me.lstS15_6.TabIndex = 554
        Me.lstS15_6.Visible = False
        '
        'lstS15_5
        '
        Me.lstS15_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS15_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS15_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS15_5.ItemHeight = 12
        Me.lstS15_5.Location = New System.Drawing.Point(285, 468)
        Me.lstS15_5.Name = "lstS15_5"
        Me.lstS15_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS15_5.Size = New System.Drawing.Size(50, 16)
        Me.lstS15_5.TabIndex = 553
        Me.lstS15_5.Visible = False
        '
        'lstS15_4
        '
        Me.lstS15_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS15_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS15_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS15_4.ItemHeight = 12
        Me.lstS15_4.Location = New System.Drawing.Point(285, 455)
        Me.lstS15_4.Name = "lstS15_4"
        Me.lstS15_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS15_4.Size = New System.Drawing.Size(50, 16)
        Me.lstS15_4.TabIndex = 552
        Me.lstS15_4.Visible = False
        '
        'lstS15_3
        '
        Me.lstS15_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS15_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS15_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS15_3.ItemHeight = 12
        Me.lstS15_3.Location = New System.Drawing.Point(285, 439)
        Me.lstS15_3.Name = "lstS15_3"
        Me.lstS15_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS15_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS15_3.TabIndex = 551
        Me.lstS15_3.Visible = False
        '
        'lstS15_2
        '
        Me.lstS15_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS15_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS15_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS15_2.ItemHeight = 12
        Me.lstS15_2.Location = New System.Drawing.Point(285, 426)
        Me.lstS15_2.Name = "lstS15_2"
        Me.lstS15_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS15_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS15_2.TabIndex = 550
        Me.lstS15_2.Visible = False
        '
        'lstS15_1
        '
        Me.lstS15_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS15_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS15_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS15_1.ItemHeight = 12
        Me.lstS15_1.Location = New System.Drawing.Point(285, 411)
        Me.lstS15_1.Name = "lstS15_1"
        Me.lstS15_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS15_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS15_1.TabIndex = 549
        Me.lstS15_1.Visible = False
        '
        'lstS15_0
        '
        Me.lstS15_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS15_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS15_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS15_0.ItemHeight = 12
        Me.lstS15_0.Location = New System.Drawing.Point(285, 396)
        Me.lstS15_0.Name = "lstS15_0"
        Me.lstS15_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS15_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS15_0.TabIndex = 548
        Me.lstS15_0.Visible = False
        '
        'lstS2_ID_7
        '
        Me.lstS2_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS2_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS2_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS2_ID_7.ItemHeight = 12
        Me.lstS2_ID_7.Location = New System.Drawing.Point(30, 366)
        Me.lstS2_ID_7.Name = "lstS2_ID_7"
        Me.lstS2_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS2_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS2_ID_7.TabIndex = 563
        Me.lstS2_ID_7.Visible = False
        '
        'lstS2_ID_6
        '
        Me.lstS2_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS2_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS2_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS2_ID_6.ItemHeight = 12
        Me.lstS2_ID_6.Location = New System.Drawing.Point(30, 354)
        Me.lstS2_ID_6.Name = "lstS2_ID_6"
        Me.lstS2_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS2_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS2_ID_6.TabIndex = 562
        Me.lstS2_ID_6.Visible = False
        '
        'lstS2_ID_5
        '
        Me.lstS2_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS2_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS2_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS2_ID_5.ItemHeight = 12
        Me.lstS2_ID_5.Location = New System.Drawing.Point(30, 340)
        Me.lstS2_ID_5.Name = "lstS2_ID_5"
        Me.lstS2_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS2_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS2_ID_5.TabIndex = 561
        Me.lstS2_ID_5.Visible = False
        '
        'lstS2_ID_4
        '
        Me.lstS2_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS2_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS2_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS2_ID_4.ItemHeight = 12
        Me.lstS2_ID_4.Location = New System.Drawing.Point(30, 323)
        Me.lstS2_ID_4.Name = "lstS2_ID_4"
        Me.lstS2_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS2_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS2_ID_4.TabIndex = 560
        Me.lstS2_ID_4.Visible = False
        '
        'lstS2_ID_3
        '
        Me.lstS2_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS2_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS2_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS2_ID_3.ItemHeight = 12
        Me.lstS2_ID_3.Location = New System.Drawing.Point(30, 307)
        Me.lstS2_ID_3.Name = "lstS2_ID_3"
        Me.lstS2_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS2_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS2_ID_3.TabIndex = 559
        Me.lstS2_ID_3.Visible = False
        '
        'lstS2_ID_2
        '
        Me.lstS2_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS2_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS2_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS2_ID_2.ItemHeight = 12
        Me.lstS2_ID_2.Location = New System.Drawing.Point(30, 294)
        Me.lstS2_ID_2.Name = "lstS2_ID_2"
        Me.lstS2_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS2_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS2_ID_2.TabIndex = 558
        Me.lstS2_ID_2.Visible = False
        '
        'lstS2_ID_1
        '
        Me.lstS2_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS2_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS2_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS2_ID_1.ItemHeight = 12
        Me.lstS2_ID_1.Location = New System.Drawing.Point(30, 279)
        Me.lstS2_ID_1.Name = "lstS2_ID_1"
        Me.lstS2_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS2_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS2_ID_1.TabIndex = 557
        Me.lstS2_ID_1.Visible = False
        '
        'lstS2_ID_0
        '
        Me.lstS2_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS2_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS2_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS2_ID_0.ItemHeight = 12
        Me.lstS2_ID_0.Location = New System.Drawing.Point(30, 264)
        Me.lstS2_ID_0.Name = "lstS2_ID_0"
        Me.lstS2_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS2_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS2_ID_0.TabIndex = 556
        Me.lstS2_ID_0.Visible = False
        '
        'lstS3_ID_7
        '
        Me.lstS3_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS3_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS3_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS3_ID_7.ItemHeight = 12
        Me.lstS3_ID_7.Location = New System.Drawing.Point(32, 493)
        Me.lstS3_ID_7.Name = "lstS3_ID_7"
        Me.lstS3_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS3_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS3_ID_7.TabIndex = 571
        Me.lstS3_ID_7.Visible = False
        '
        'lstS3_ID_6
        '
        Me.lstS3_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS3_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS3_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS3_ID_6.ItemHeight = 12
        Me.lstS3_ID_6.Location = New System.Drawing.Point(31, 481)
        Me.lstS3_ID_6.Name = "lstS3_ID_6"
        Me.lstS3_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS3_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS3_ID_6.TabIndex = 570
        Me.lstS3_ID_6.Visible = False
        '
        'lstS3_ID_5
        '
        Me.lstS3_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS3_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS3_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS3_ID_5.ItemHeight = 12
        Me.lstS3_ID_5.Location = New System.Drawing.Point(31, 467)
        Me.lstS3_ID_5.Name = "lstS3_ID_5"
        Me.lstS3_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS3_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS3_ID_5.TabIndex = 569
        Me.lstS3_ID_5.Visible = False
        '
        'lstS3_ID_4
        '
        Me.lstS3_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS3_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS3_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS3_ID_4.ItemHeight = 12
        Me.lstS3_ID_4.Location = New System.Drawing.Point(31, 450)
        Me.lstS3_ID_4.Name = "lstS3_ID_4"
        Me.lstS3_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS3_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS3_ID_4.TabIndex = 568
        Me.lstS3_ID_4.Visible = False
        '
        'lstS3_ID_3
        '
        Me.lstS3_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS3_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS3_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS3_ID_3.ItemHeight = 12
        Me.lstS3_ID_3.Location = New System.Drawing.Point(32, 435)
        Me.lstS3_ID_3.Name = "lstS3_ID_3"
        Me.lstS3_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS3_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS3_ID_3.TabIndex = 567
        Me.lstS3_ID_3.Visible = False
        '
        'lstS3_ID_2
        '
        Me.lstS3_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS3_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS3_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS3_ID_2.ItemHeight = 12
        Me.lstS3_ID_2.Location = New System.Drawing.Point(31, 421)
        Me.lstS3_ID_2.Name = "lstS3_ID_2"
        Me.lstS3_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS3_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS3_ID_2.TabIndex = 566
        Me.lstS3_ID_2.Visible = False
        '
        'lstS3_ID_1
        '
        Me.lstS3_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS3_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS3_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS3_ID_1.ItemHeight = 12
        Me.lstS3_ID_1.Location = New System.Drawing.Point(31, 406)
        Me.lstS3_ID_1.Name = "lstS3_ID_1"
        Me.lstS3_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS3_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS3_ID_1.TabIndex = 565
        Me.lstS3_ID_1.Visible = False
        '
        'lstS3_ID_0
        '
        Me.lstS3_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS3_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS3_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS3_ID_0.ItemHeight = 12
        Me.lstS3_ID_0.Location = New System.Drawing.Point(31, 391)
        Me.lstS3_ID_0.Name = "lstS3_ID_0"
        Me.lstS3_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS3_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS3_ID_0.TabIndex = 564
        Me.lstS3_ID_0.Visible = False
        '
        'lstS4_ID_7
        '
        Me.lstS4_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS4_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS4_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS4_ID_7.ItemHeight = 12
        Me.lstS4_ID_7.Location = New System.Drawing.Point(123, 110)
        Me.lstS4_ID_7.Name = "lstS4_ID_7"
        Me.lstS4_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS4_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS4_ID_7.TabIndex = 579
        Me.lstS4_ID_7.Visible = False
        '
        'lstS4_ID_6
        '
        Me.lstS4_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS4_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS4_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS4_ID_6.ItemHeight = 12
        Me.lstS4_ID_6.Location = New System.Drawing.Point(123, 98)
        Me.lstS4_ID_6.Name = "lstS4_ID_6"
        Me.lstS4_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS4_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS4_ID_6.TabIndex = 578
        Me.lstS4_ID_6.Visible = False
        '
        'lstS4_ID_5
        '
        Me.lstS4_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS4_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS4_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS4_ID_5.ItemHeight = 12
        Me.lstS4_ID_5.Location = New System.Drawing.Point(123, 84)
        Me.lstS4_ID_5.Name = "lstS4_ID_5"
        Me.lstS4_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS4_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS4_ID_5.TabIndex = 577
        Me.lstS4_ID_5.Visible = False
        '
        'lstS4_ID_4
        '
        Me.lstS4_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS4_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS4_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS4_ID_4.ItemHeight = 12
        Me.lstS4_ID_4.Location = New System.Drawing.Point(123, 67)
        Me.lstS4_ID_4.Name = "lstS4_ID_4"
        Me.lstS4_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS4_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS4_ID_4.TabIndex = 576
        Me.lstS4_ID_4.Visible = False
        '
        'lstS4_ID_3
        '
        Me.lstS4_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS4_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS4_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS4_ID_3.ItemHeight = 12
        Me.lstS4_ID_3.Location = New System.Drawing.Point(123, 51)
        Me.lstS4_ID_3.Name = "lstS4_ID_3"
        Me.lstS4_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS4_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS4_ID_3.TabIndex = 575
        Me.lstS4_ID_3.Visible = False
        '
        'lstS4_ID_2
        '
        Me.lstS4_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS4_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS4_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS4_ID_2.ItemHeight = 12
        Me.lstS4_ID_2.Location = New System.Drawing.Point(123, 38)
        Me.lstS4_ID_2.Name = "lstS4_ID_2"
        Me.lstS4_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS4_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS4_ID_2.TabIndex = 574
        Me.lstS4_ID_2.Visible = False
        '
        'lstS4_ID_1
        '
        Me.lstS4_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS4_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS4_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS4_ID_1.ItemHeight = 12
        Me.lstS4_ID_1.Location = New System.Drawing.Point(123, 23)
        Me.lstS4_ID_1.Name = "lstS4_ID_1"
        Me.lstS4_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS4_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS4_ID_1.TabIndex = 573
        Me.lstS4_ID_1.Visible = False
        '
        'lstS4_ID_0
        '
        Me.lstS4_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS4_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS4_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS4_ID_0.ItemHeight = 12
        Me.lstS4_ID_0.Location = New System.Drawing.Point(123, 8)
        Me.lstS4_ID_0.Name = "lstS4_ID_0"
        Me.lstS4_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS4_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS4_ID_0.TabIndex = 572
        Me.lstS4_ID_0.Visible = False
        '
        'lstS5_ID_7
        '
        Me.lstS5_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS5_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS5_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS5_ID_7.ItemHeight = 12
        Me.lstS5_ID_7.Location = New System.Drawing.Point(123, 242)
        Me.lstS5_ID_7.Name = "lstS5_ID_7"
        Me.lstS5_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS5_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS5_ID_7.TabIndex = 587
        Me.lstS5_ID_7.Visible = False
        '
        'lstS5_ID_6
        '
        Me.lstS5_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS5_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS5_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS5_ID_6.ItemHeight = 12
        Me.lstS5_ID_6.Location = New System.Drawing.Point(123, 230)
        Me.lstS5_ID_6.Name = "lstS5_ID_6"
        Me.lstS5_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS5_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS5_ID_6.TabIndex = 586
        Me.lstS5_ID_6.Visible = False
        '
        'lstS5_ID_5
        '
        Me.lstS5_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS5_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS5_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS5_ID_5.ItemHeight = 12
        Me.lstS5_ID_5.Location = New System.Drawing.Point(123, 216)
        Me.lstS5_ID_5.Name = "lstS5_ID_5"
        Me.lstS5_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS5_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS5_ID_5.TabIndex = 585
        Me.lstS5_ID_5.Visible = False
        '
        'lstS5_ID_4
        '
        Me.lstS5_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS5_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS5_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS5_ID_4.ItemHeight = 12
        Me.lstS5_ID_4.Location = New System.Drawing.Point(123, 199)
        Me.lstS5_ID_4.Name = "lstS5_ID_4"
        Me.lstS5_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS5_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS5_ID_4.TabIndex = 584
        Me.lstS5_ID_4.Visible = False
        '
        'lstS5_ID_3
        '
        Me.lstS5_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS5_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS5_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS5_ID_3.ItemHeight = 12
        Me.lstS5_ID_3.Location = New System.Drawing.Point(123, 183)
        Me.lstS5_ID_3.Name = "lstS5_ID_3"
        Me.lstS5_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS5_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS5_ID_3.TabIndex = 583
        Me.lstS5_ID_3.Visible = False
        '
        'lstS5_ID_2
        '
        Me.lstS5_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS5_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS5_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS5_ID_2.ItemHeight = 12
        Me.lstS5_ID_2.Location = New System.Drawing.Point(123, 170)
        Me.lstS5_ID_2.Name = "lstS5_ID_2"
        Me.lstS5_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS5_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS5_ID_2.TabIndex = 582
        Me.lstS5_ID_2.Visible = False
        '
        'lstS5_ID_1
        '
        Me.lstS5_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS5_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS5_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS5_ID_1.ItemHeight = 12
        Me.lstS5_ID_1.Location = New System.Drawing.Point(123, 155)
        Me.lstS5_ID_1.Name = "lstS5_ID_1"
        Me.lstS5_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS5_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS5_ID_1.TabIndex = 581
        Me.lstS5_ID_1.Visible = False
        '
        'lstS5_ID_0
        '
        Me.lstS5_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS5_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS5_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS5_ID_0.ItemHeight = 12
        Me.lstS5_ID_0.Location = New System.Drawing.Point(123, 140)
        Me.lstS5_ID_0.Name = "lstS5_ID_0"
        Me.lstS5_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS5_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS5_ID_0.TabIndex = 580
        Me.lstS5_ID_0.Visible = False
        '
        'lstS6_ID_7
        '
        Me.lstS6_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS6_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS6_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS6_ID_7.ItemHeight = 12
        Me.lstS6_ID_7.Location = New System.Drawing.Point(123, 366)
        Me.lstS6_ID_7.Name = "lstS6_ID_7"
        Me.lstS6_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS6_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS6_ID_7.TabIndex = 595
        Me.lstS6_ID_7.Visible = False
        '
        'lstS6_ID_6
        '
        Me.lstS6_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS6_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS6_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS6_ID_6.ItemHeight = 12
        Me.lstS6_ID_6.Location = New System.Drawing.Point(123, 354)
        Me.lstS6_ID_6.Name = "lstS6_ID_6"
        Me.lstS6_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS6_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS6_ID_6.TabIndex = 594
        Me.lstS6_ID_6.Visible = False
        '
        'lstS6_ID_5
        '
        Me.lstS6_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS6_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS6_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS6_ID_5.ItemHeight = 12
        Me.lstS6_ID_5.Location = New System.Drawing.Point(123, 340)
        Me.lstS6_ID_5.Name = "lstS6_ID_5"
        Me.lstS6_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS6_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS6_ID_5.TabIndex = 593
        Me.lstS6_ID_5.Visible = False
        '
        'lstS6_ID_4
        '
        Me.lstS6_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS6_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS6_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS6_ID_4.ItemHeight = 12
        Me.lstS6_ID_4.Location = New System.Drawing.Point(123, 323)
        Me.lstS6_ID_4.Name = "lstS6_ID_4"
        Me.lstS6_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS6_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS6_ID_4.TabIndex = 592
        Me.lstS6_ID_4.Visible = False
        '
        'lstS6_ID_3
        '
        Me.lstS6_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS6_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS6_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS6_ID_3.ItemHeight = 12
        Me.lstS6_ID_3.Location = New System.Drawing.Point(123, 307)
        Me.lstS6_ID_3.Name = "lstS6_ID_3"
        Me.lstS6_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS6_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS6_ID_3.TabIndex = 591
        Me.lstS6_ID_3.Visible = False
        '
        'lstS6_ID_2
        '
        Me.lstS6_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS6_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS6_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS6_ID_2.ItemHeight = 12
        Me.lstS6_ID_2.Location = New System.Drawing.Point(123, 294)
        Me.lstS6_ID_2.Name = "lstS6_ID_2"
        Me.lstS6_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS6_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS6_ID_2.TabIndex = 590
        Me.lstS6_ID_2.Visible = False
        '
        'lstS6_ID_1
        '
        Me.lstS6_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS6_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS6_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS6_ID_1.ItemHeight = 12
        Me.lstS6_ID_1.Location = New System.Drawing.Point(123, 279)
        Me.lstS6_ID_1.Name = "lstS6_ID_1"
        Me.lstS6_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS6_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS6_ID_1.TabIndex = 589
        Me.lstS6_ID_1.Visible = False
        '
        'lstS6_ID_0
        '
        Me.lstS6_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS6_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS6_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS6_ID_0.ItemHeight = 12
        Me.lstS6_ID_0.Location = New System.Drawing.Point(123, 264)
        Me.lstS6_ID_0.Name = "lstS6_ID_0"
        Me.lstS6_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS6_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS6_ID_0.TabIndex = 588
        Me.lstS6_ID_0.Visible = False
        '
        'lstS7_ID_7
        '
        Me.lstS7_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS7_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS7_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS7_ID_7.ItemHeight = 12
        Me.lstS7_ID_7.Location = New System.Drawing.Point(123, 494)
        Me.lstS7_ID_7.Name = "lstS7_ID_7"
        Me.lstS7_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS7_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS7_ID_7.TabIndex = 603
        Me.lstS7_ID_7.Visible = False
        '
        'lstS7_ID_6
        '
        Me.lstS7_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS7_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS7_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS7_ID_6.ItemHeight = 12
        Me.lstS7_ID_6.Location = New System.Drawing.Point(123, 482)
        Me.lstS7_ID_6.Name = "lstS7_ID_6"
        Me.lstS7_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS7_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS7_ID_6.TabIndex = 602
        Me.lstS7_ID_6.Visible = False
        '
        'lstS7_ID_5
        '
        Me.lstS7_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstS7_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS7_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS7_ID_5.ItemHeight = 12
        Me.lstS7_ID_5.Location = New System.Drawing.Point(123, 468)
        Me.lstS7_ID_5.Name = "lstS7_ID_5"
        Me.lstS7_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS7_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstS7_ID_5.TabIndex = 601
        Me.lstS7_ID_5.Visible = False
        '
        'lstS7_ID_4
        '
        Me.lstS7_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstS7_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS7_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS7_ID_4.ItemHeight = 12
        Me.lstS7_ID_4.Location = New System.Drawing.Point(123, 451)
        Me.lstS7_ID_4.Name = "lstS7_ID_4"
        Me.lstS7_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS7_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstS7_ID_4.TabIndex = 600
        Me.lstS7_ID_4.Visible = False
        '
        'lstS7_ID_3
        '
        Me.lstS7_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS7_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS7_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS7_ID_3.ItemHeight = 12
        Me.lstS7_ID_3.Location = New System.Drawing.Point(123, 434)
        Me.lstS7_ID_3.Name = "lstS7_ID_3"
        Me.lstS7_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS7_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS7_ID_3.TabIndex = 599
        Me.lstS7_ID_3.Visible = False
        '
        'lstS7_ID_2
        '
        Me.lstS7_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS7_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS7_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS7_ID_2.ItemHeight = 12
        Me.lstS7_ID_2.Location = New System.Drawing.Point(123, 422)
        Me.lstS7_ID_2.Name = "lstS7_ID_2"
        Me.lstS7_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS7_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS7_ID_2.TabIndex = 598
        Me.lstS7_ID_2.Visible = False
        '
        'lstS7_ID_1
        '
        Me.lstS7_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS7_ID_1.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
