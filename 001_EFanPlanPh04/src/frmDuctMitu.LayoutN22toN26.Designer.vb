Partial Friend Class frmDuctMitu
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()

        '
        'lstN22_ID_2
        '
        Me.lstN22_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN22_ID_2.TabIndex = 442
        Me.lstN22_ID_2.Visible = False
        '
        'lstN22_ID_3
        '
        Me.lstN22_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_ID_3.ItemHeight = 12
        Me.lstN22_ID_3.Location = New System.Drawing.Point(104, 300)
        Me.lstN22_ID_3.Name = "lstN22_ID_3"
        Me.lstN22_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN22_ID_3.TabIndex = 442
        Me.lstN22_ID_3.Visible = False
        '
        'lstN22_ID_4
        '
        Me.lstN22_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_ID_4.ItemHeight = 12
        Me.lstN22_ID_4.Location = New System.Drawing.Point(104, 318)
        Me.lstN22_ID_4.Name = "lstN22_ID_4"
        Me.lstN22_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN22_ID_4.TabIndex = 442
        Me.lstN22_ID_4.Visible = False
        '
        'lstN22_ID_5
        '
        Me.lstN22_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_ID_5.ItemHeight = 12
        Me.lstN22_ID_5.Location = New System.Drawing.Point(104, 337)
        Me.lstN22_ID_5.Name = "lstN22_ID_5"
        Me.lstN22_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN22_ID_5.TabIndex = 442
        Me.lstN22_ID_5.Visible = False
        '
        'lstN22_ID_6
        '
        Me.lstN22_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_ID_6.ItemHeight = 12
        Me.lstN22_ID_6.Location = New System.Drawing.Point(104, 354)
        Me.lstN22_ID_6.Name = "lstN22_ID_6"
        Me.lstN22_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN22_ID_6.TabIndex = 442
        Me.lstN22_ID_6.Visible = False
        '
        'lstN22_ID_7
        '
        Me.lstN22_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_ID_7.ItemHeight = 12
        Me.lstN22_ID_7.Location = New System.Drawing.Point(102, 368)
        Me.lstN22_ID_7.Name = "lstN22_ID_7"
        Me.lstN22_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN22_ID_7.TabIndex = 442
        Me.lstN22_ID_7.Visible = False
        '
        'lstN22_0
        '
        Me.lstN22_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_0.ItemHeight = 12
        Me.lstN22_0.Location = New System.Drawing.Point(91, 261)
        Me.lstN22_0.Name = "lstN22_0"
        Me.lstN22_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN22_0.TabIndex = 442
        Me.lstN22_0.Visible = False
        '
        'lstN22_1
        '
        Me.lstN22_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_1.ItemHeight = 12
        Me.lstN22_1.Location = New System.Drawing.Point(87, 274)
        Me.lstN22_1.Name = "lstN22_1"
        Me.lstN22_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN22_1.TabIndex = 442
        Me.lstN22_1.Visible = False
        '
        'lstN22_2
        '
        Me.lstN22_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_2.ItemHeight = 12
        Me.lstN22_2.Location = New System.Drawing.Point(87, 288)
        Me.lstN22_2.Name = "lstN22_2"
        Me.lstN22_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN22_2.TabIndex = 442
        Me.lstN22_2.Visible = False
        '
        'lstN22_3
        '
        Me.lstN22_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_3.ItemHeight = 12
        Me.lstN22_3.Location = New System.Drawing.Point(87, 303)
        Me.lstN22_3.Name = "lstN22_3"
        Me.lstN22_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN22_3.TabIndex = 442
        Me.lstN22_3.Visible = False
        '
        'lstN22_4
        '
        Me.lstN22_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_4.ItemHeight = 12
        Me.lstN22_4.Location = New System.Drawing.Point(87, 318)
        Me.lstN22_4.Name = "lstN22_4"
        Me.lstN22_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN22_4.TabIndex = 442
        Me.lstN22_4.Visible = False
        '
        'lstN22_5
        '
        Me.lstN22_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_5.ItemHeight = 12
        Me.lstN22_5.Location = New System.Drawing.Point(87, 335)
        Me.lstN22_5.Name = "lstN22_5"
        Me.lstN22_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN22_5.TabIndex = 442
        Me.lstN22_5.Visible = False
        '
        'lstN22_6
        '
        Me.lstN22_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_6.ItemHeight = 12
        Me.lstN22_6.Location = New System.Drawing.Point(87, 354)
        Me.lstN22_6.Name = "lstN22_6"
        Me.lstN22_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN22_6.TabIndex = 442
        Me.lstN22_6.Visible = False
        '
        'lstN22_7
        '
        Me.lstN22_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN22_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN22_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN22_7.ItemHeight = 12
        Me.lstN22_7.Location = New System.Drawing.Point(89, 370)
        Me.lstN22_7.Name = "lstN22_7"
        Me.lstN22_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN22_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN22_7.TabIndex = 442
        Me.lstN22_7.Visible = False
        '
        'lstN23_ID_0
        '
        Me.lstN23_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_ID_0.ItemHeight = 12
        Me.lstN23_ID_0.Location = New System.Drawing.Point(104, 388)
        Me.lstN23_ID_0.Name = "lstN23_ID_0"
        Me.lstN23_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN23_ID_0.TabIndex = 442
        Me.lstN23_ID_0.Visible = False
        '
        'lstN23_ID_1
        '
        Me.lstN23_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_ID_1.ItemHeight = 12
        Me.lstN23_ID_1.Location = New System.Drawing.Point(104, 403)
        Me.lstN23_ID_1.Name = "lstN23_ID_1"
        Me.lstN23_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN23_ID_1.TabIndex = 442
        Me.lstN23_ID_1.Visible = False
        '
        'lstN23_ID_2
        '
        Me.lstN23_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_ID_2.ItemHeight = 12
        Me.lstN23_ID_2.Location = New System.Drawing.Point(104, 418)
        Me.lstN23_ID_2.Name = "lstN23_ID_2"
        Me.lstN23_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN23_ID_2.TabIndex = 442
        Me.lstN23_ID_2.Visible = False
        '
        'lstN23_ID_3
        '
        Me.lstN23_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_ID_3.ItemHeight = 12
        Me.lstN23_ID_3.Location = New System.Drawing.Point(104, 431)
        Me.lstN23_ID_3.Name = "lstN23_ID_3"
        Me.lstN23_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN23_ID_3.TabIndex = 442
        Me.lstN23_ID_3.Visible = False
        '
        'lstN23_ID_4
        '
        Me.lstN23_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_ID_4.ItemHeight = 12
        Me.lstN23_ID_4.Location = New System.Drawing.Point(104, 448)
        Me.lstN23_ID_4.Name = "lstN23_ID_4"
        Me.lstN23_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN23_ID_4.TabIndex = 442
        Me.lstN23_ID_4.Visible = False
        '
        'lstN23_ID_5
        '
        Me.lstN23_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_ID_5.ItemHeight = 12
        Me.lstN23_ID_5.Location = New System.Drawing.Point(104, 465)
        Me.lstN23_ID_5.Name = "lstN23_ID_5"
        Me.lstN23_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN23_ID_5.TabIndex = 442
        Me.lstN23_ID_5.Visible = False
        '
        'lstN23_ID_6
        '
        Me.lstN23_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_ID_6.ItemHeight = 12
        Me.lstN23_ID_6.Location = New System.Drawing.Point(104, 481)
        Me.lstN23_ID_6.Name = "lstN23_ID_6"
        Me.lstN23_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN23_ID_6.TabIndex = 442
        Me.lstN23_ID_6.Visible = False
        '
        'lstN23_ID_7
        '
        Me.lstN23_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_ID_7.ItemHeight = 12
        Me.lstN23_ID_7.Location = New System.Drawing.Point(104, 496)
        Me.lstN23_ID_7.Name = "lstN23_ID_7"
        Me.lstN23_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN23_ID_7.TabIndex = 442
        Me.lstN23_ID_7.Visible = False
        '
        'lstN23_0
        '
        Me.lstN23_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_0.ItemHeight = 12
        Me.lstN23_0.Location = New System.Drawing.Point(87, 388)
        Me.lstN23_0.Name = "lstN23_0"
        Me.lstN23_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN23_0.TabIndex = 442
        Me.lstN23_0.Visible = False
        '
        'lstN23_1
        '
        Me.lstN23_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_1.ItemHeight = 12
        Me.lstN23_1.Location = New System.Drawing.Point(89, 405)
        Me.lstN23_1.Name = "lstN23_1"
        Me.lstN23_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN23_1.TabIndex = 442
        Me.lstN23_1.Visible = False
        '
        'lstN23_2
        '
        Me.lstN23_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_2.ItemHeight = 12
        Me.lstN23_2.Location = New System.Drawing.Point(89, 420)
        Me.lstN23_2.Name = "lstN23_2"
        Me.lstN23_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN23_2.TabIndex = 442
        Me.lstN23_2.Visible = False
        '
        'lstN23_3
        '
        Me.lstN23_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_3.ItemHeight = 12
        Me.lstN23_3.Location = New System.Drawing.Point(87, 435)
        Me.lstN23_3.Name = "lstN23_3"
        Me.lstN23_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN23_3.TabIndex = 442
        Me.lstN23_3.Visible = False
        '
        'lstN23_4
        '
        Me.lstN23_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_4.ItemHeight = 12
        Me.lstN23_4.Location = New System.Drawing.Point(89, 449)
        Me.lstN23_4.Name = "lstN23_4"
        Me.lstN23_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN23_4.TabIndex = 442
        Me.lstN23_4.Visible = False
        '
        'lstN23_5
        '
        Me.lstN23_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_5.ItemHeight = 12
        Me.lstN23_5.Location = New System.Drawing.Point(89, 463)
        Me.lstN23_5.Name = "lstN23_5"
        Me.lstN23_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN23_5.TabIndex = 442
        Me.lstN23_5.Visible = False
        '
        'lstN23_6
        '
        Me.lstN23_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_6.ItemHeight = 12
        Me.lstN23_6.Location = New System.Drawing.Point(89, 481)
        Me.lstN23_6.Name = "lstN23_6"
        Me.lstN23_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN23_6.TabIndex = 442
        Me.lstN23_6.Visible = False
        '
        'lstN23_7
        '
        Me.lstN23_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN23_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN23_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN23_7.ItemHeight = 12
        Me.lstN23_7.Location = New System.Drawing.Point(89, 496)
        Me.lstN23_7.Name = "lstN23_7"
        Me.lstN23_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN23_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN23_7.TabIndex = 442
        Me.lstN23_7.Visible = False
        '
        'lstN24_ID_0
        '
        Me.lstN24_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_ID_0.ItemHeight = 12
        Me.lstN24_ID_0.Location = New System.Drawing.Point(234, 8)
        Me.lstN24_ID_0.Name = "lstN24_ID_0"
        Me.lstN24_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN24_ID_0.TabIndex = 442
        Me.lstN24_ID_0.Visible = False
        '
        'lstN24_ID_1
        '
        Me.lstN24_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_ID_1.ItemHeight = 12
        Me.lstN24_ID_1.Location = New System.Drawing.Point(234, 23)
        Me.lstN24_ID_1.Name = "lstN24_ID_1"
        Me.lstN24_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN24_ID_1.TabIndex = 442
        Me.lstN24_ID_1.Visible = False
        '
        'lstN24_ID_2
        '
        Me.lstN24_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_ID_2.ItemHeight = 12
        Me.lstN24_ID_2.Location = New System.Drawing.Point(234, 37)
        Me.lstN24_ID_2.Name = "lstN24_ID_2"
        Me.lstN24_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN24_ID_2.TabIndex = 442
        Me.lstN24_ID_2.Visible = False
        '
        'lstN24_ID_3
        '
        Me.lstN24_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_ID_3.ItemHeight = 12
        Me.lstN24_ID_3.Location = New System.Drawing.Point(234, 52)
        Me.lstN24_ID_3.Name = "lstN24_ID_3"
        Me.lstN24_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN24_ID_3.TabIndex = 442
        Me.lstN24_ID_3.Visible = False
        '
        'lstN24_ID_4
        '
        Me.lstN24_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_ID_4.ItemHeight = 12
        Me.lstN24_ID_4.Location = New System.Drawing.Point(234, 68)
        Me.lstN24_ID_4.Name = "lstN24_ID_4"
        Me.lstN24_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN24_ID_4.TabIndex = 442
        Me.lstN24_ID_4.Visible = False
        '
        'lstN24_ID_5
        '
        Me.lstN24_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_ID_5.ItemHeight = 12
        Me.lstN24_ID_5.Location = New System.Drawing.Point(234, 85)
        Me.lstN24_ID_5.Name = "lstN24_ID_5"
        Me.lstN24_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN24_ID_5.TabIndex = 442
        Me.lstN24_ID_5.Visible = False
        '
        'lstN24_ID_6
        '
        Me.lstN24_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_ID_6.ItemHeight = 12
        Me.lstN24_ID_6.Location = New System.Drawing.Point(234, 99)
        Me.lstN24_ID_6.Name = "lstN24_ID_6"
        Me.lstN24_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN24_ID_6.TabIndex = 442
        Me.lstN24_ID_6.Visible = False
        '
        'lstN24_ID_7
        '
        Me.lstN24_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_ID_7.ItemHeight = 12
        Me.lstN24_ID_7.Location = New System.Drawing.Point(234, 115)
        Me.lstN24_ID_7.Name = "lstN24_ID_7"
        Me.lstN24_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN24_ID_7.TabIndex = 442
        Me.lstN24_ID_7.Visible = False
        '
        'lstN24_0
        '
        Me.lstN24_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_0.ItemHeight = 12
        Me.lstN24_0.Location = New System.Drawing.Point(220, 8)
        Me.lstN24_0.Name = "lstN24_0"
        Me.lstN24_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN24_0.TabIndex = 442
        Me.lstN24_0.Visible = False
        '
        'lstN24_1
        '
        Me.lstN24_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_1.ItemHeight = 12
        Me.lstN24_1.Location = New System.Drawing.Point(220, 21)
        Me.lstN24_1.Name = "lstN24_1"
        Me.lstN24_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN24_1.TabIndex = 442
        Me.lstN24_1.Visible = False
        '
        'lstN24_2
        '
        Me.lstN24_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_2.ItemHeight = 12
        Me.lstN24_2.Location = New System.Drawing.Point(220, 37)
        Me.lstN24_2.Name = "lstN24_2"
        Me.lstN24_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN24_2.TabIndex = 442
        Me.lstN24_2.Visible = False
        '
        'lstN24_3
        '
        Me.lstN24_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_3.ItemHeight = 12
        Me.lstN24_3.Location = New System.Drawing.Point(220, 51)
        Me.lstN24_3.Name = "lstN24_3"
        Me.lstN24_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN24_3.TabIndex = 442
        Me.lstN24_3.Visible = False
        '
        'lstN24_4
        '
        Me.lstN24_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_4.ItemHeight = 12
        Me.lstN24_4.Location = New System.Drawing.Point(218, 68)
        Me.lstN24_4.Name = "lstN24_4"
        Me.lstN24_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN24_4.TabIndex = 442
        Me.lstN24_4.Visible = False
        '
        'lstN25_ID_7
        '
        Me.lstN25_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_ID_7.ItemHeight = 12
        Me.lstN25_ID_7.Location = New System.Drawing.Point(232, 244)
        Me.lstN25_ID_7.Name = "lstN25_ID_7"
        Me.lstN25_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN25_ID_7.TabIndex = 442
        Me.lstN25_ID_7.Visible = False
        '
        'lstN25_0
        '
        Me.lstN25_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_0.ItemHeight = 12
        Me.lstN25_0.Location = New System.Drawing.Point(218, 133)
        Me.lstN25_0.Name = "lstN25_0"
        Me.lstN25_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN25_0.TabIndex = 442
        Me.lstN25_0.Visible = False
        '
        'lstN24_5
        '
        Me.lstN24_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_5.ItemHeight = 12
        Me.lstN24_5.Location = New System.Drawing.Point(220, 82)
        Me.lstN24_5.Name = "lstN24_5"
        Me.lstN24_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN24_5.TabIndex = 442
        Me.lstN24_5.Visible = False
        '
        'lstN24_6
        '
        Me.lstN24_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_6.ItemHeight = 12
        Me.lstN24_6.Location = New System.Drawing.Point(218, 97)
        Me.lstN24_6.Name = "lstN24_6"
        Me.lstN24_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN24_6.TabIndex = 442
        Me.lstN24_6.Visible = False
        '
        'lstN24_7
        '
        Me.lstN24_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN24_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN24_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN24_7.ItemHeight = 12
        Me.lstN24_7.Location = New System.Drawing.Point(218, 114)
        Me.lstN24_7.Name = "lstN24_7"
        Me.lstN24_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN24_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN24_7.TabIndex = 442
        Me.lstN24_7.Visible = False
        '
        'lstN25_ID_0
        '
        Me.lstN25_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_ID_0.ItemHeight = 12
        Me.lstN25_ID_0.Location = New System.Drawing.Point(232, 137)
        Me.lstN25_ID_0.Name = "lstN25_ID_0"
        Me.lstN25_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN25_ID_0.TabIndex = 442
        Me.lstN25_ID_0.Visible = False
        '
        'lstN25_ID_1
        '
        Me.lstN25_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_ID_1.ItemHeight = 12
        Me.lstN25_ID_1.Location = New System.Drawing.Point(232, 151)
        Me.lstN25_ID_1.Name = "lstN25_ID_1"
        Me.lstN25_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN25_ID_1.TabIndex = 442
        Me.lstN25_ID_1.Visible = False
        '
        'lstN25_ID_2
        '
        Me.lstN25_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_ID_2.ItemHeight = 12
        Me.lstN25_ID_2.Location = New System.Drawing.Point(232, 166)
        Me.lstN25_ID_2.Name = "lstN25_ID_2"
        Me.lstN25_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN25_ID_2.TabIndex = 442
        Me.lstN25_ID_2.Visible = False
        '
        'lstN25_ID_3
        '
        Me.lstN25_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_ID_3.ItemHeight = 12
        Me.lstN25_ID_3.Location = New System.Drawing.Point(232, 181)
        Me.lstN25_ID_3.Name = "lstN25_ID_3"
        Me.lstN25_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN25_ID_3.TabIndex = 442
        Me.lstN25_ID_3.Visible = False
        '
        'lstN25_ID_4
        '
        Me.lstN25_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_ID_4.ItemHeight = 12
        Me.lstN25_ID_4.Location = New System.Drawing.Point(232, 197)
        Me.lstN25_ID_4.Name = "lstN25_ID_4"
        Me.lstN25_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN25_ID_4.TabIndex = 442
        Me.lstN25_ID_4.Visible = False
        '
        'lstN25_ID_5
        '
        Me.lstN25_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_ID_5.ItemHeight = 12
        Me.lstN25_ID_5.Location = New System.Drawing.Point(232, 211)
        Me.lstN25_ID_5.Name = "lstN25_ID_5"
        Me.lstN25_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN25_ID_5.TabIndex = 442
        Me.lstN25_ID_5.Visible = False
        '
        'lstN25_ID_6
        '
        Me.lstN25_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_ID_6.ItemHeight = 12
        Me.lstN25_ID_6.Location = New System.Drawing.Point(232, 229)
        Me.lstN25_ID_6.Name = "lstN25_ID_6"
        Me.lstN25_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN25_ID_6.TabIndex = 442
        Me.lstN25_ID_6.Visible = False
        '
        'lstN25_1
        '
        Me.lstN25_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_1.ItemHeight = 12
        Me.lstN25_1.Location = New System.Drawing.Point(220, 145)
        Me.lstN25_1.Name = "lstN25_1"
        Me.lstN25_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN25_1.TabIndex = 442
        Me.lstN25_1.Visible = False
        '
        'lstN25_2
        '
        Me.lstN25_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_2.ItemHeight = 12
        Me.lstN25_2.Location = New System.Drawing.Point(218, 160)
        Me.lstN25_2.Name = "lstN25_2"
        Me.lstN25_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN25_2.TabIndex = 442
        Me.lstN25_2.Visible = False
        '
        'lstN25_3
        '
        Me.lstN25_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_3.ItemHeight = 12
        Me.lstN25_3.Location = New System.Drawing.Point(218, 177)
        Me.lstN25_3.Name = "lstN25_3"
        Me.lstN25_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN25_3.TabIndex = 442
        Me.lstN25_3.Visible = False
        '
        'lstN25_4
        '
        Me.lstN25_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_4.ItemHeight = 12
        Me.lstN25_4.Location = New System.Drawing.Point(218, 194)
        Me.lstN25_4.Name = "lstN25_4"
        Me.lstN25_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN25_4.TabIndex = 442
        Me.lstN25_4.Visible = False
        '
        'lstN25_5
        '
        Me.lstN25_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_5.ItemHeight = 12
        Me.lstN25_5.Location = New System.Drawing.Point(218, 211)
        Me.lstN25_5.Name = "lstN25_5"
        Me.lstN25_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN25_5.TabIndex = 442
        Me.lstN25_5.Visible = False
        '
        'lstN25_6
        '
        Me.lstN25_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_6.ItemHeight = 12
        Me.lstN25_6.Location = New System.Drawing.Point(218, 228)
        Me.lstN25_6.Name = "lstN25_6"
        Me.lstN25_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN25_6.TabIndex = 442
        Me.lstN25_6.Visible = False
        '
        'lstN25_7
        '
        Me.lstN25_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN25_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN25_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN25_7.ItemHeight = 12
        Me.lstN25_7.Location = New System.Drawing.Point(218, 244)
        Me.lstN25_7.Name = "lstN25_7"
        Me.lstN25_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN25_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN25_7.TabIndex = 442
        Me.lstN25_7.Visible = False
        '
        'lstN26_ID_0
        '
        Me.lstN26_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_ID_0.ItemHeight = 12
        Me.lstN26_ID_0.Location = New System.Drawing.Point(232, 266)
        Me.lstN26_ID_0.Name = "lstN26_ID_0"
        Me.lstN26_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN26_ID_0.TabIndex = 442
        Me.lstN26_ID_0.Visible = False
        '
        'lstN26_ID_1
        '
        Me.lstN26_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_ID_1.ItemHeight = 12
        Me.lstN26_ID_1.Location = New System.Drawing.Point(232, 280)
        Me.lstN26_ID_1.Name = "lstN26_ID_1"
        Me.lstN26_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN26_ID_1.TabIndex = 442
        Me.lstN26_ID_1.Visible = False
        '
        'lstN26_ID_2
        '
        Me.lstN26_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_ID_2.ItemHeight = 12
        Me.lstN26_ID_2.Location = New System.Drawing.Point(232, 291)
        Me.lstN26_ID_2.Name = "lstN26_ID_2"
        Me.lstN26_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN26_ID_2.TabIndex = 442
        Me.lstN26_ID_2.Visible = False
        '
        'lstN26_ID_3
        '
        Me.lstN26_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_ID_3.ItemHeight = 12
        Me.lstN26_ID_3.Location = New System.Drawing.Point(232, 305)
        Me.lstN26_ID_3.Name = "lstN26_ID_3"
        Me.lstN26_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN26_ID_3.TabIndex = 442
        Me.lstN26_ID_3.Visible = False
        '
        'lstN26_ID_4
        '
        Me.lstN26_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_ID_4.ItemHeight = 12
        Me.lstN26_ID_4.Location = New System.Drawing.Point(232, 321)
        Me.lstN26_ID_4.Name = "lstN26_ID_4"
        Me.lstN26_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN26_ID_4.TabIndex = 442
        Me.lstN26_ID_4.Visible = False
        '
        'lstN26_ID_5
        '
        Me.lstN26_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_ID_5.ItemHeight = 12
        Me.lstN26_ID_5.Location = New System.Drawing.Point(232, 338)
        Me.lstN26_ID_5.Name = "lstN26_ID_5"
        Me.lstN26_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN26_ID_5.TabIndex = 442
        Me.lstN26_ID_5.Visible = False
        '
        'lstN26_ID_6
        '
        Me.lstN26_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_ID_6.ItemHeight = 12
        Me.lstN26_ID_6.Location = New System.Drawing.Point(232, 354)
        Me.lstN26_ID_6.Name = "lstN26_ID_6"
        Me.lstN26_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN26_ID_6.TabIndex = 442
        Me.lstN26_ID_6.Visible = False
        '
        'lstN26_ID_7
        '
        Me.lstN26_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_ID_7.ItemHeight = 12
        Me.lstN26_ID_7.Location = New System.Drawing.Point(232, 370)
        Me.lstN26_ID_7.Name = "lstN26_ID_7"
        Me.lstN26_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN26_ID_7.TabIndex = 442
        Me.lstN26_ID_7.Visible = False
        '
        'lstN26_0
        '
        Me.lstN26_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_0.ItemHeight = 12
        Me.lstN26_0.Location = New System.Drawing.Point(218, 266)
        Me.lstN26_0.Name = "lstN26_0"
        Me.lstN26_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN26_0.TabIndex = 442
        Me.lstN26_0.Visible = False
        '
        'lstN26_1
        '
        Me.lstN26_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_1.ItemHeight = 12
        Me.lstN26_1.Location = New System.Drawing.Point(218, 280)
        Me.lstN26_1.Name = "lstN26_1"
        Me.lstN26_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN26_1.TabIndex = 442
        Me.lstN26_1.Visible = False
        '
        'lstN26_2
        '
        Me.lstN26_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_2.ItemHeight = 12
        Me.lstN26_2.Location = New System.Drawing.Point(218, 290)
        Me.lstN26_2.Name = "lstN26_2"
        Me.lstN26_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN26_2.TabIndex = 442
        Me.lstN26_2.Visible = False
        '
        'lstN26_3
        '
        Me.lstN26_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_3.ItemHeight = 12
        Me.lstN26_3.Location = New System.Drawing.Point(220, 305)
        Me.lstN26_3.Name = "lstN26_3"
        Me.lstN26_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN26_3.TabIndex = 442
        Me.lstN26_3.Visible = False
        '
        'lstN26_4
        '
        Me.lstN26_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_4.ItemHeight = 12
        Me.lstN26_4.Location = New System.Drawing.Point(218, 321)
        Me.lstN26_4.Name = "lstN26_4"
        Me.lstN26_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN26_4.TabIndex = 442
        Me.lstN26_4.Visible = False
        '
        'lstN26_5
        '
        Me.lstN26_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_5.ItemHeight = 12
        Me.lstN26_5.Location = New System.Drawing.Point(218, 338)
        Me.lstN26_5.Name = "lstN26_5"
        Me.lstN26_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN26_5.TabIndex = 442
        Me.lstN26_5.Visible = False
        '
        'lstN26_6
        '
        Me.lstN26_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_6.ItemHeight = 12
        Me.lstN26_6.Location = New System.Drawing.Point(218, 354)
        Me.lstN26_6.Name = "lstN26_6"
        Me.lstN26_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN26_6.TabIndex = 442
        Me.lstN26_6.Visible = False
        '
        'lstN26_7
        '
        Me.lstN26_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN26_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN26_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN26_7.ItemHeight = 12
        Me.lstN26_7.Location = New System.Drawing.Point(218, 370)
        Me.lstN26_7.Name = "lstN26_7"
        Me.lstN26_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN26_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN26_7.TabIndex = 442
        Me.lstN26_7.Visible = False
        '
        'lstN27_ID_0
        '
        Me.lstN27_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN27_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN27_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN27_ID_0.ItemHeight = 12
        Me.lstN27_ID_0.Location = New System.Drawing.Point(232, 394)
        Me.lstN27_ID_0.Name = "lstN27_ID_0"
        Me.lstN27_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN27_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN27_ID_0.TabIndex = 442
        Me.lstN27_ID_0.Visible = False
        '
        'lstN27_ID_1
        '
        Me.lstN27_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN27_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN27_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN27_ID_1.ItemHeight = 12
        Me.lstN27_ID_1.Location = New System.Drawing.Point(232, 410)
        Me.lstN27_ID_1.Name = "lstN27_ID_1"
        Me.lstN27_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN27_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN27_ID_1.TabIndex = 442
        Me.lstN27_ID_1.Visible = False
        '
        'lstN27_ID_2
        '
        Me.lstN27_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN27_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN27_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN27_ID_2.ItemHeight = 12
        Me.lstN27_ID_2.Location = New System.Drawing.Point(232, 423)
        Me.lstN27_ID_2.Name = "lstN27_ID_2"
        Me.lstN27_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN27_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN27_ID_2.TabIndex = 442
        Me.lstN27_ID_2.Visible = False
        '
        'lstN27_ID_3
        '
        Me.lstN27_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN27_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN27_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN27_ID_3.ItemHeight = 12
        Me.lstN27_ID_3.Location = New System.Drawing.Point(232, 438)
        Me.lstN27_ID_3.Name = "lstN27_ID_3"
        Me.lstN27_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN27_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN27_ID_3.TabIndex = 442
        Me.lstN27_ID_3.Visible = False
        '
        'lstN27_ID_4
        '
        Me.lstN27_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN27_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN27_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN27_ID_4.ItemHeight = 12
        Me.lstN27_ID_4.Location = New System.Drawing.Point(232, 453)
        Me.lstN27_ID_4.Name = "lstN27_ID_4"
        Me.lstN27_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN27_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN27_ID_4.TabIndex = 442
        Me.lstN27_ID_4.Visible = False
        '
        'lstN27_ID_5
        '
        Me.lstN27_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN27_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN27_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN27_ID_5.ItemHeight = 12
        Me.lstN27_ID_5.Location = New System.Drawing.Point(232, 467)
        Me.lstN27_ID_5.Name = "lstN27_ID_5"
        Me.lstN27_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN27_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN27_ID_5.TabIndex = 442
        Me.lstN27_ID_5.Visible = False
    End Sub
#End Region
End Class
