Partial Class frmDuctMitu
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Me.lstN16_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN16_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN16_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN16_ID_7.ItemHeight = 12
        Me.lstN16_ID_7.Location = New System.Drawing.Point(18, 114)
        Me.lstN16_ID_7.Name = "lstN16_ID_7"
        Me.lstN16_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN16_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN16_ID_7.TabIndex = 402
        Me.lstN16_ID_7.Visible = False
        '
        'lstN17_ID_4
        '
        Me.lstN17_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN17_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN17_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN17_ID_4.ItemHeight = 12
        Me.lstN17_ID_4.Location = New System.Drawing.Point(18, 204)
        Me.lstN17_ID_4.Name = "lstN17_ID_4"
        Me.lstN17_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN17_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN17_ID_4.TabIndex = 368
        Me.lstN17_ID_4.Visible = False
        '
        'lstN17_ID_2
        '
        Me.lstN17_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN17_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN17_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN17_ID_2.ItemHeight = 12
        Me.lstN17_ID_2.Location = New System.Drawing.Point(18, 173)
        Me.lstN17_ID_2.Name = "lstN17_ID_2"
        Me.lstN17_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN17_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN17_ID_2.TabIndex = 347
        Me.lstN17_ID_2.Visible = False
        '
        'lstN17_ID_3
        '
        Me.lstN17_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN17_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN17_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN17_ID_3.ItemHeight = 12
        Me.lstN17_ID_3.Location = New System.Drawing.Point(18, 187)
        Me.lstN17_ID_3.Name = "lstN17_ID_3"
        Me.lstN17_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN17_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN17_ID_3.TabIndex = 348
        Me.lstN17_ID_3.Visible = False
        '
        'lstN17_ID_5
        '
        Me.lstN17_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN17_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN17_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN17_ID_5.ItemHeight = 12
        Me.lstN17_ID_5.Location = New System.Drawing.Point(18, 220)
        Me.lstN17_ID_5.Name = "lstN17_ID_5"
        Me.lstN17_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN17_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN17_ID_5.TabIndex = 403
        Me.lstN17_ID_5.Visible = False
        '
        'lstN17_ID_6
        '
        Me.lstN17_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN17_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN17_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN17_ID_6.ItemHeight = 12
        Me.lstN17_ID_6.Location = New System.Drawing.Point(20, 234)
        Me.lstN17_ID_6.Name = "lstN17_ID_6"
        Me.lstN17_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN17_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN17_ID_6.TabIndex = 404
        Me.lstN17_ID_6.Visible = False
        '
        'lstN17_ID_7
        '
        Me.lstN17_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN17_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN17_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN17_ID_7.ItemHeight = 12
        Me.lstN17_ID_7.Location = New System.Drawing.Point(20, 249)
        Me.lstN17_ID_7.Name = "lstN17_ID_7"
        Me.lstN17_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN17_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN17_ID_7.TabIndex = 405
        Me.lstN17_ID_7.Visible = False
        '
        'lstN17_ID_1
        '
        Me.lstN17_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN17_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN17_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN17_ID_1.ItemHeight = 12
        Me.lstN17_ID_1.Location = New System.Drawing.Point(18, 159)
        Me.lstN17_ID_1.Name = "lstN17_ID_1"
        Me.lstN17_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN17_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN17_ID_1.TabIndex = 346
        Me.lstN17_ID_1.Visible = False
        '
        'lstN16_ID_1
        '
        Me.lstN16_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN16_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN16_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN16_ID_1.ItemHeight = 12
        Me.lstN16_ID_1.Location = New System.Drawing.Point(18, 23)
        Me.lstN16_ID_1.Name = "lstN16_ID_1"
        Me.lstN16_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN16_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN16_ID_1.TabIndex = 342
        Me.lstN16_ID_1.Visible = False
        '
        'lstN20_3
        '
        Me.lstN20_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_3.ItemHeight = 12
        Me.lstN20_3.Location = New System.Drawing.Point(89, 54)
        Me.lstN20_3.Name = "lstN20_3"
        Me.lstN20_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN20_3.TabIndex = 393
        Me.lstN20_3.Visible = False
        '
        'lstN20_4
        '
        Me.lstN20_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_4.ItemHeight = 12
        Me.lstN20_4.Location = New System.Drawing.Point(89, 70)
        Me.lstN20_4.Name = "lstN20_4"
        Me.lstN20_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN20_4.TabIndex = 395
        Me.lstN20_4.Visible = False
        '
        'lstN20_5
        '
        Me.lstN20_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_5.ItemHeight = 12
        Me.lstN20_5.Location = New System.Drawing.Point(89, 82)
        Me.lstN20_5.Name = "lstN20_5"
        Me.lstN20_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN20_5.TabIndex = 433
        Me.lstN20_5.Visible = False
        '
        'lstN20_6
        '
        Me.lstN20_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_6.ItemHeight = 12
        Me.lstN20_6.Location = New System.Drawing.Point(89, 96)
        Me.lstN20_6.Name = "lstN20_6"
        Me.lstN20_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN20_6.TabIndex = 434
        Me.lstN20_6.Visible = False
        '
        'lstN20_7
        '
        Me.lstN20_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_7.ItemHeight = 12
        Me.lstN20_7.Location = New System.Drawing.Point(89, 114)
        Me.lstN20_7.Name = "lstN20_7"
        Me.lstN20_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN20_7.TabIndex = 435
        Me.lstN20_7.Visible = False
        '
        'lstN19_3
        '
        Me.lstN19_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_3.ItemHeight = 12
        Me.lstN19_3.Location = New System.Drawing.Point(3, 436)
        Me.lstN19_3.Name = "lstN19_3"
        Me.lstN19_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN19_3.TabIndex = 389
        Me.lstN19_3.Visible = False
        '
        'lstN19_4
        '
        Me.lstN19_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_4.ItemHeight = 12
        Me.lstN19_4.Location = New System.Drawing.Point(3, 453)
        Me.lstN19_4.Name = "lstN19_4"
        Me.lstN19_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN19_4.TabIndex = 394
        Me.lstN19_4.Visible = False
        '
        'lstN19_5
        '
        Me.lstN19_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_5.ItemHeight = 12
        Me.lstN19_5.Location = New System.Drawing.Point(5, 467)
        Me.lstN19_5.Name = "lstN19_5"
        Me.lstN19_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN19_5.TabIndex = 430
        Me.lstN19_5.Visible = False
        '
        'lstN19_6
        '
        Me.lstN19_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_6.ItemHeight = 12
        Me.lstN19_6.Location = New System.Drawing.Point(3, 484)
        Me.lstN19_6.Name = "lstN19_6"
        Me.lstN19_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN19_6.TabIndex = 431
        Me.lstN19_6.Visible = False
        '
        'lstN19_7
        '
        Me.lstN19_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_7.ItemHeight = 12
        Me.lstN19_7.Location = New System.Drawing.Point(3, 496)
        Me.lstN19_7.Name = "lstN19_7"
        Me.lstN19_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN19_7.TabIndex = 432
        Me.lstN19_7.Visible = False
        '
        'lstN18_ID_2
        '
        Me.lstN18_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN18_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN18_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN18_ID_2.ItemHeight = 12
        Me.lstN18_ID_2.Location = New System.Drawing.Point(18, 293)
        Me.lstN18_ID_2.Name = "lstN18_ID_2"
        Me.lstN18_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN18_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN18_ID_2.TabIndex = 359
        Me.lstN18_ID_2.Visible = False
        '
        'lstN20_ID_4
        '
        Me.lstN20_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_ID_4.ItemHeight = 12
        Me.lstN20_ID_4.Location = New System.Drawing.Point(102, 69)
        Me.lstN20_ID_4.Name = "lstN20_ID_4"
        Me.lstN20_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN20_ID_4.TabIndex = 396
        Me.lstN20_ID_4.Visible = False
        '
        'lstN20_ID_1
        '
        Me.lstN20_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_ID_1.ItemHeight = 12
        Me.lstN20_ID_1.Location = New System.Drawing.Point(102, 25)
        Me.lstN20_ID_1.Name = "lstN20_ID_1"
        Me.lstN20_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN20_ID_1.TabIndex = 383
        Me.lstN20_ID_1.Visible = False
        '
        'lstN20_ID_2
        '
        Me.lstN20_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_ID_2.ItemHeight = 12
        Me.lstN20_ID_2.Location = New System.Drawing.Point(102, 40)
        Me.lstN20_ID_2.Name = "lstN20_ID_2"
        Me.lstN20_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN20_ID_2.TabIndex = 384
        Me.lstN20_ID_2.Visible = False
        '
        'lstN20_ID_3
        '
        Me.lstN20_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_ID_3.ItemHeight = 12
        Me.lstN20_ID_3.Location = New System.Drawing.Point(102, 54)
        Me.lstN20_ID_3.Name = "lstN20_ID_3"
        Me.lstN20_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN20_ID_3.TabIndex = 385
        Me.lstN20_ID_3.Visible = False
        '
        'lstN20_ID_5
        '
        Me.lstN20_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_ID_5.ItemHeight = 12
        Me.lstN20_ID_5.Location = New System.Drawing.Point(102, 86)
        Me.lstN20_ID_5.Name = "lstN20_ID_5"
        Me.lstN20_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN20_ID_5.TabIndex = 406
        Me.lstN20_ID_5.Visible = False
        '
        'lstN20_ID_6
        '
        Me.lstN20_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_ID_6.ItemHeight = 12
        Me.lstN20_ID_6.Location = New System.Drawing.Point(102, 100)
        Me.lstN20_ID_6.Name = "lstN20_ID_6"
        Me.lstN20_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN20_ID_6.TabIndex = 407
        Me.lstN20_ID_6.Visible = False
        '
        'lstN20_ID_7
        '
        Me.lstN20_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_ID_7.ItemHeight = 12
        Me.lstN20_ID_7.Location = New System.Drawing.Point(102, 116)
        Me.lstN20_ID_7.Name = "lstN20_ID_7"
        Me.lstN20_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN20_ID_7.TabIndex = 408
        Me.lstN20_ID_7.Visible = False
        '
        'lstN30_6
        '
        Me.lstN30_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN30_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN30_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN30_6.ItemHeight = 12
        Me.lstN30_6.Location = New System.Drawing.Point(375, 355)
        Me.lstN30_6.Name = "lstN30_6"
        Me.lstN30_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN30_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN30_6.TabIndex = 442
        Me.lstN30_6.Visible = False
        '
        'lstN30_ID_6
        '
        Me.lstN30_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN30_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN30_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN30_ID_6.ItemHeight = 12
        Me.lstN30_ID_6.Location = New System.Drawing.Point(390, 357)
        Me.lstN30_ID_6.Name = "lstN30_ID_6"
        Me.lstN30_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN30_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN30_ID_6.TabIndex = 442
        Me.lstN30_ID_6.Visible = False
        '
        'lstN16_ID_0
        '
        Me.lstN16_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN16_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN16_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN16_ID_0.ItemHeight = 12
        Me.lstN16_ID_0.Location = New System.Drawing.Point(18, 10)
        Me.lstN16_ID_0.Name = "lstN16_ID_0"
        Me.lstN16_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN16_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN16_ID_0.TabIndex = 341
        Me.lstN16_ID_0.Visible = False
        '
        'lstN17_ID_0
        '
        Me.lstN17_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN17_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN17_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN17_ID_0.ItemHeight = 12
        Me.lstN17_ID_0.Location = New System.Drawing.Point(18, 142)
        Me.lstN17_ID_0.Name = "lstN17_ID_0"
        Me.lstN17_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN17_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN17_ID_0.TabIndex = 345
        Me.lstN17_ID_0.Visible = False
        '
        'lstN18_ID_1
        '
        Me.lstN18_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN18_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN18_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN18_ID_1.ItemHeight = 12
        Me.lstN18_ID_1.Location = New System.Drawing.Point(20, 277)
        Me.lstN18_ID_1.Name = "lstN18_ID_1"
        Me.lstN18_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN18_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN18_ID_1.TabIndex = 358
        Me.lstN18_ID_1.Visible = False
        '
        'lstN18_ID_3
        '
        Me.lstN18_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN18_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN18_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN18_ID_3.ItemHeight = 12
        Me.lstN18_ID_3.Location = New System.Drawing.Point(18, 306)
        Me.lstN18_ID_3.Name = "lstN18_ID_3"
        Me.lstN18_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN18_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN18_ID_3.TabIndex = 360
        Me.lstN18_ID_3.Visible = False
        '
        'lstN18_ID_4
        '
        Me.lstN18_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN18_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN18_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN18_ID_4.ItemHeight = 12
        Me.lstN18_ID_4.Location = New System.Drawing.Point(20, 323)
        Me.lstN18_ID_4.Name = "lstN18_ID_4"
        Me.lstN18_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN18_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN18_ID_4.TabIndex = 370
        Me.lstN18_ID_4.Visible = False
        '
        'lstN18_ID_5
        '
        Me.lstN18_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN18_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN18_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN18_ID_5.ItemHeight = 12
        Me.lstN18_ID_5.Location = New System.Drawing.Point(20, 338)
        Me.lstN18_ID_5.Name = "lstN18_ID_5"
        Me.lstN18_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN18_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN18_ID_5.TabIndex = 412
        Me.lstN18_ID_5.Visible = False
        '
        'lstN18_ID_6
        '
        Me.lstN18_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN18_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN18_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN18_ID_6.ItemHeight = 12
        Me.lstN18_ID_6.Location = New System.Drawing.Point(20, 354)
        Me.lstN18_ID_6.Name = "lstN18_ID_6"
        Me.lstN18_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN18_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN18_ID_6.TabIndex = 413
        Me.lstN18_ID_6.Visible = False
        '
        'lstN18_ID_7
        '
        Me.lstN18_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN18_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN18_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN18_ID_7.ItemHeight = 12
        Me.lstN18_ID_7.Location = New System.Drawing.Point(18, 372)
        Me.lstN18_ID_7.Name = "lstN18_ID_7"
        Me.lstN18_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN18_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN18_ID_7.TabIndex = 414
        Me.lstN18_ID_7.Visible = False
        '
        'lstN18_ID_0
        '
        Me.lstN18_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN18_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN18_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN18_ID_0.ItemHeight = 12
        Me.lstN18_ID_0.Location = New System.Drawing.Point(20, 266)
        Me.lstN18_ID_0.Name = "lstN18_ID_0"
        Me.lstN18_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN18_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN18_ID_0.TabIndex = 357
        Me.lstN18_ID_0.Visible = False
        '
        'lstN19_0
        '
        Me.lstN19_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_0.ItemHeight = 12
        Me.lstN19_0.Location = New System.Drawing.Point(3, 394)
        Me.lstN19_0.Name = "lstN19_0"
        Me.lstN19_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN19_0.TabIndex = 386
        Me.lstN19_0.Visible = False
        '
        'lstN19_1
        '
        Me.lstN19_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_1.ItemHeight = 12
        Me.lstN19_1.Location = New System.Drawing.Point(3, 409)
        Me.lstN19_1.Name = "lstN19_1"
        Me.lstN19_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN19_1.TabIndex = 387
        Me.lstN19_1.Visible = False
        '
        'lstN19_2
        '
        Me.lstN19_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_2.ItemHeight = 12
        Me.lstN19_2.Location = New System.Drawing.Point(1, 423)
        Me.lstN19_2.Name = "lstN19_2"
        Me.lstN19_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN19_2.TabIndex = 388
        Me.lstN19_2.Visible = False
        '
        'lstN19_ID_0
        '
        Me.lstN19_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_ID_0.ItemHeight = 12
        Me.lstN19_ID_0.Location = New System.Drawing.Point(18, 394)
        Me.lstN19_ID_0.Name = "lstN19_ID_0"
        Me.lstN19_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN19_ID_0.TabIndex = 378
        Me.lstN19_ID_0.Visible = False
        '
        'lstN19_ID_1
        '
        Me.lstN19_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_ID_1.ItemHeight = 12
        Me.lstN19_ID_1.Location = New System.Drawing.Point(18, 411)
        Me.lstN19_ID_1.Name = "lstN19_ID_1"
        Me.lstN19_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN19_ID_1.TabIndex = 379
        Me.lstN19_ID_1.Visible = False
        '
        'lstN19_ID_2
        '
        Me.lstN19_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_ID_2.ItemHeight = 12
        Me.lstN19_ID_2.Location = New System.Drawing.Point(18, 428)
        Me.lstN19_ID_2.Name = "lstN19_ID_2"
        Me.lstN19_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN19_ID_2.TabIndex = 380
        Me.lstN19_ID_2.Visible = False
        '
        'lstN19_ID_3
        '
        Me.lstN19_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_ID_3.ItemHeight = 12
        Me.lstN19_ID_3.Location = New System.Drawing.Point(18, 445)
        Me.lstN19_ID_3.Name = "lstN19_ID_3"
        Me.lstN19_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN19_ID_3.TabIndex = 381
        Me.lstN19_ID_3.Visible = False
        '
        'lstN19_ID_4
        '
        Me.lstN19_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_ID_4.ItemHeight = 12
        Me.lstN19_ID_4.Location = New System.Drawing.Point(18, 457)
        Me.lstN19_ID_4.Name = "lstN19_ID_4"
        Me.lstN19_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN19_ID_4.TabIndex = 397
        Me.lstN19_ID_4.Visible = False
        '
        'lstN19_ID_5
        '
        Me.lstN19_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_ID_5.ItemHeight = 12
        Me.lstN19_ID_5.Location = New System.Drawing.Point(18, 474)
        Me.lstN19_ID_5.Name = "lstN19_ID_5"
        Me.lstN19_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN19_ID_5.TabIndex = 415
        Me.lstN19_ID_5.Visible = False
        '
        'lstN19_ID_6
        '
        Me.lstN19_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_ID_6.ItemHeight = 12
        Me.lstN19_ID_6.Location = New System.Drawing.Point(18, 484)
        Me.lstN19_ID_6.Name = "lstN19_ID_6"
        Me.lstN19_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN19_ID_6.TabIndex = 416
        Me.lstN19_ID_6.Visible = False
        '
        'lstN19_ID_7
        '
        Me.lstN19_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN19_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN19_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN19_ID_7.ItemHeight = 12
        Me.lstN19_ID_7.Location = New System.Drawing.Point(20, 496)
        Me.lstN19_ID_7.Name = "lstN19_ID_7"
        Me.lstN19_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN19_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN19_ID_7.TabIndex = 417
        Me.lstN19_ID_7.Visible = False
        '
        'lstN20_0
        '
        Me.lstN20_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_0.ItemHeight = 12
        Me.lstN20_0.Location = New System.Drawing.Point(89, 9)
        Me.lstN20_0.Name = "lstN20_0"
        Me.lstN20_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN20_0.TabIndex = 390
        Me.lstN20_0.Visible = False
        '
        'lstN20_1
        '
        Me.lstN20_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_1.ItemHeight = 12
        Me.lstN20_1.Location = New System.Drawing.Point(89, 23)
        Me.lstN20_1.Name = "lstN20_1"
        Me.lstN20_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN20_1.TabIndex = 391
        Me.lstN20_1.Visible = False
        '
        'lstN20_2
        '
        Me.lstN20_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_2.ItemHeight = 12
        Me.lstN20_2.Location = New System.Drawing.Point(89, 38)
        Me.lstN20_2.Name = "lstN20_2"
        Me.lstN20_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN20_2.TabIndex = 392
        Me.lstN20_2.Visible = False
        '
        'lstN20_ID_0
        '
        Me.lstN20_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN20_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN20_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN20_ID_0.ItemHeight = 12
        Me.lstN20_ID_0.Location = New System.Drawing.Point(104, 9)
        Me.lstN20_ID_0.Name = "lstN20_ID_0"
        Me.lstN20_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN20_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN20_ID_0.TabIndex = 382
        Me.lstN20_ID_0.Visible = False
        '
        'pan_S1
        '
        Me.pan_S1.Controls.Add(Me.lstS30_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS29_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS30_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS28_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS29_7)
        Me.pan_S1.Controls.Add(Me.lstS28_7)
        Me.pan_S1.Controls.Add(Me.lstS29_6)
        Me.pan_S1.Controls.Add(Me.lstS21_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS29_5)
        Me.pan_S1.Controls.Add(Me.lstS28_6)
        Me.pan_S1.Controls.Add(Me.lstS29_4)
        Me.pan_S1.Controls.Add(Me.lstS22_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS29_3)
        Me.pan_S1.Controls.Add(Me.lstS28_5)
        Me.pan_S1.Controls.Add(Me.lstS29_2)
        Me.pan_S1.Controls.Add(Me.lstS21_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS29_1)
        Me.pan_S1.Controls.Add(Me.lstS28_4)
        Me.pan_S1.Controls.Add(Me.lstS29_0)
        Me.pan_S1.Controls.Add(Me.lstS29_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS28_3)
        Me.pan_S1.Controls.Add(Me.lstS23_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS28_2)
        Me.pan_S1.Controls.Add(Me.lstS21_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS28_1)
        Me.pan_S1.Controls.Add(Me.lstS22_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS28_0)
        Me.pan_S1.Controls.Add(Me.lstS21_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS26_7)
        Me.pan_S1.Controls.Add(Me.lstS27_7)
        Me.pan_S1.Controls.Add(Me.lstS26_6)
        Me.pan_S1.Controls.Add(Me.lstS27_6)
        Me.pan_S1.Controls.Add(Me.lstS26_5)
        Me.pan_S1.Controls.Add(Me.lstS23_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS26_4)
        Me.pan_S1.Controls.Add(Me.lstS27_5)
        Me.pan_S1.Controls.Add(Me.lstS26_3)
        Me.pan_S1.Controls.Add(Me.lstS21_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS26_2)
        Me.pan_S1.Controls.Add(Me.lstS27_4)
        Me.pan_S1.Controls.Add(Me.lstS26_1)
        Me.pan_S1.Controls.Add(Me.lstS22_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS26_0)
        Me.pan_S1.Controls.Add(Me.lstS27_3)
        Me.pan_S1.Controls.Add(Me.lstS25_6)
        Me.pan_S1.Controls.Add(Me.lstS25_7)
        Me.pan_S1.Controls.Add(Me.lstS25_4)
        Me.pan_S1.Controls.Add(Me.lstS21_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS27_2)
        Me.pan_S1.Controls.Add(Me.lstS25_5)
        Me.pan_S1.Controls.Add(Me.lstS21_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS27_1)
        Me.pan_S1.Controls.Add(Me.lstS25_3)
        Me.pan_S1.Controls.Add(Me.lstS24_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS25_2)
        Me.pan_S1.Controls.Add(Me.lstS27_0)
        Me.pan_S1.Controls.Add(Me.lstS25_1)
        Me.pan_S1.Controls.Add(Me.lstS21_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS25_0)
        Me.pan_S1.Controls.Add(Me.lstS22_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS23_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS19_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS20_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS19_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS22_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS19_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS20_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS19_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS25_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS19_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS20_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS19_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS22_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS19_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS20_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS19_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS23_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS18_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS20_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS18_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS22_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS18_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS20_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS18_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS24_7)
        Me.pan_S1.Controls.Add(Me.lstS24_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS24_6)
        Me.pan_S1.Controls.Add(Me.lstS18_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS24_5)
        Me.pan_S1.Controls.Add(Me.lstS20_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS24_4)
        Me.pan_S1.Controls.Add(Me.lstS18_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS24_3)
        Me.pan_S1.Controls.Add(Me.lstS22_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS24_2)
        Me.pan_S1.Controls.Add(Me.lstS18_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS24_1)
        Me.pan_S1.Controls.Add(Me.lstS20_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS24_0)
        Me.pan_S1.Controls.Add(Me.lstS18_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS23_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS23_7)
        Me.pan_S1.Controls.Add(Me.lstS26_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS23_6)
        Me.pan_S1.Controls.Add(Me.lstS24_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS23_5)
        Me.pan_S1.Controls.Add(Me.lstS23_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS23_4)
        Me.pan_S1.Controls.Add(Me.lstS25_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS23_3)
        Me.pan_S1.Controls.Add(Me.lstS23_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS23_2)
        Me.pan_S1.Controls.Add(Me.lstS24_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS23_1)
        Me.pan_S1.Controls.Add(Me.lstS23_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS23_0)
        Me.pan_S1.Controls.Add(Me.lstS27_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS22_6)
        Me.pan_S1.Controls.Add(Me.lstS24_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS22_5)
        Me.pan_S1.Controls.Add(Me.lstS25_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS22_4)
        Me.pan_S1.Controls.Add(Me.lstS24_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS22_3)
        Me.pan_S1.Controls.Add(Me.lstS26_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS22_2)
        Me.pan_S1.Controls.Add(Me.lstS24_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS22_1)
        Me.pan_S1.Controls.Add(Me.lstS25_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS22_0)
        Me.pan_S1.Controls.Add(Me.lstS24_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS30_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS25_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS17_2)
        Me.pan_S1.Controls.Add(Me.lstS26_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS25_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS27_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS25_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS25_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS26_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS22_7)
        Me.pan_S1.Controls.Add(Me.lstS29_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS26_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS27_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS26_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS30_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS26_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS21_6)
        Me.pan_S1.Controls.Add(Me.lstS21_7)
        Me.pan_S1.Controls.Add(Me.lstS21_5)
        Me.pan_S1.Controls.Add(Me.lstS27_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS21_4)
        Me.pan_S1.Controls.Add(Me.lstS26_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS21_3)
        Me.pan_S1.Controls.Add(Me.lstS29_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS21_2)
        Me.pan_S1.Controls.Add(Me.lstS27_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS21_1)
        Me.pan_S1.Controls.Add(Me.lstS17_0)
        Me.pan_S1.Controls.Add(Me.lstS21_0)
        Me.pan_S1.Controls.Add(Me.lstS20_6)
        Me.pan_S1.Controls.Add(Me.lstS20_7)
        Me.pan_S1.Controls.Add(Me.lstS20_5)
        Me.pan_S1.Controls.Add(Me.lstS27_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS20_4)
        Me.pan_S1.Controls.Add(Me.lstS29_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS20_3)
        Me.pan_S1.Controls.Add(Me.lstS27_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS20_2)
        Me.pan_S1.Controls.Add(Me.lstS20_1)
        Me.pan_S1.Controls.Add(Me.lstS20_0)
        Me.pan_S1.Controls.Add(Me.lstS27_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS28_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS29_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS30_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS29_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS17_4)
        Me.pan_S1.Controls.Add(Me.lstS17_3)
        Me.pan_S1.Controls.Add(Me.lstS17_6)
        Me.pan_S1.Controls.Add(Me.lstS17_5)
        Me.pan_S1.Controls.Add(Me.lstS28_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS29_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS28_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS28_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS30_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS28_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS30_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS28_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS28_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS30_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS17_1)
        Me.pan_S1.Controls.Add(Me.lstS19_7)
        Me.pan_S1.Controls.Add(Me.lstS30_7)
        Me.pan_S1.Controls.Add(Me.lstS19_6)
        Me.pan_S1.Controls.Add(Me.lstS16_0)
        Me.pan_S1.Controls.Add(Me.lstS19_5)
        Me.pan_S1.Controls.Add(Me.lstS30_6)
        Me.pan_S1.Controls.Add(Me.lstS19_4)
        Me.pan_S1.Controls.Add(Me.lstS19_3)
        Me.pan_S1.Controls.Add(Me.lstS30_5)
        Me.pan_S1.Controls.Add(Me.lstS19_2)
        Me.pan_S1.Controls.Add(Me.lstS16_1)
        Me.pan_S1.Controls.Add(Me.lstS19_1)
        Me.pan_S1.Controls.Add(Me.lstS30_4)
        Me.pan_S1.Controls.Add(Me.lstS19_0)
        Me.pan_S1.Controls.Add(Me.lstS18_7)
        Me.pan_S1.Controls.Add(Me.lstS30_3)
        Me.pan_S1.Controls.Add(Me.lstS16_2)
        Me.pan_S1.Controls.Add(Me.lstS30_2)
        Me.pan_S1.Controls.Add(Me.lstS30_1)
        Me.pan_S1.Controls.Add(Me.lstS30_0)
        Me.pan_S1.Controls.Add(Me.lstS18_0)
        Me.pan_S1.Controls.Add(Me.lstS18_1)
        Me.pan_S1.Controls.Add(Me.lstS18_2)
        Me.pan_S1.Controls.Add(Me.lstS18_3)
        Me.pan_S1.Controls.Add(Me.lstS18_4)
        Me.pan_S1.Controls.Add(Me.lstS18_5)
        Me.pan_S1.Controls.Add(Me.lstS18_6)
        Me.pan_S1.Controls.Add(Me.lstS16_6)
        Me.pan_S1.Controls.Add(Me.lstS16_4)
        Me.pan_S1.Controls.Add(Me.lstS16_5)
        Me.pan_S1.Controls.Add(Me.lstS16_7)
        Me.pan_S1.Controls.Add(Me.lstS16_3)
        Me.pan_S1.Controls.Add(Me.lstS17_7)
        Me.pan_S1.Controls.Add(Me.lstS16_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS16_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS16_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS16_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS16_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS16_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS16_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS17_ID_3)
        Me.pan_S1.Controls.Add(Me.lstS17_ID_4)
        Me.pan_S1.Controls.Add(Me.lstS17_ID_5)
        Me.pan_S1.Controls.Add(Me.lstS17_ID_6)
        Me.pan_S1.Controls.Add(Me.lstS17_ID_7)
        Me.pan_S1.Controls.Add(Me.lstS17_ID_2)
        Me.pan_S1.Controls.Add(Me.lstS17_ID_0)
        Me.pan_S1.Controls.Add(Me.lstS17_ID_1)
        Me.pan_S1.Controls.Add(Me.lstS16_ID_0)
        Me.pan_S1.Location = New System.Drawing.Point(875, 7)
        Me.pan_S1.Name = "pan_S1"
        Me.pan_S1.Size = New System.Drawing.Size(375, 537)
        Me.pan_S1.TabIndex = 671
        Me.pan_S1.Visible = False
        '
        'lstS30_ID_7
        '
        Me.lstS30_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_ID_7.ItemHeight = 12
        Me.lstS30_ID_7.Location = New System.Drawing.Point(296, 369)
        Me.lstS30_ID_7.Name = "lstS30_ID_7"
        Me.lstS30_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS30_ID_7.TabIndex = 659
        Me.lstS30_ID_7.Visible = False
        '
        'lstS29_ID_7
        '
        Me.lstS29_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS29_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS29_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS29_ID_7.ItemHeight = 12
        Me.lstS29_ID_7.Location = New System.Drawing.Point(296, 239)
        Me.lstS29_ID_7.Name = "lstS29_ID_7"
        Me.lstS29_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS29_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS29_ID_7.TabIndex = 651
        Me.lstS29_ID_7.Visible = False
        '
        'lstS30_ID_6
        '
        Me.lstS30_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstS30_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS30_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS30_ID_6.ItemHeight = 12
        Me.lstS30_ID_6.Location = New System.Drawing.Point(296, 357)
        Me.lstS30_ID_6.Name = "lstS30_ID_6"
        Me.lstS30_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS30_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstS30_ID_6.TabIndex = 658
        Me.lstS30_ID_6.Visible = False
        '
        'lstS28_ID_7
        '
        Me.lstS28_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS28_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS28_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS28_ID_7.ItemHeight = 12
        Me.lstS28_ID_7.Location = New System.Drawing.Point(296, 110)
        Me.lstS28_ID_7.Name = "lstS28_ID_7"
        Me.lstS28_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS28_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstS28_ID_7.TabIndex = 643
        Me.lstS28_ID_7.Visible = False
        '
        'lstS29_7
        '
        Me.lstS29_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstS29_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS29_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS29_7.ItemHeight = 12
        Me.lstS29_7.Location = New System.Drawing.Point(285, 240)
        Me.lstS29_7.Name = "lstS29_7"
    End Sub

End Class
