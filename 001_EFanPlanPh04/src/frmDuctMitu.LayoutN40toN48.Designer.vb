Partial Class frmDuctMitu
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart17()
        '
        'lstN40_0
        '
        Me.lstN40_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN40_0.TabIndex = 442
        Me.lstN40_0.Visible = False
        '
        'lstN39_5
        '
        Me.lstN39_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN39_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN39_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN39_5.ItemHeight = 12
        Me.lstN39_5.Location = New System.Drawing.Point(181, 82)
        Me.lstN39_5.Name = "lstN39_5"
        Me.lstN39_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN39_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN39_5.TabIndex = 442
        Me.lstN39_5.Visible = False
        '
        'lstN39_6
        '
        Me.lstN39_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN39_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN39_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN39_6.ItemHeight = 12
        Me.lstN39_6.Location = New System.Drawing.Point(179, 97)
        Me.lstN39_6.Name = "lstN39_6"
        Me.lstN39_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN39_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN39_6.TabIndex = 442
        Me.lstN39_6.Visible = False
        '
        'lstN39_7
        '
        Me.lstN39_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN39_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN39_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN39_7.ItemHeight = 12
        Me.lstN39_7.Location = New System.Drawing.Point(179, 114)
        Me.lstN39_7.Name = "lstN39_7"
        Me.lstN39_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN39_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN39_7.TabIndex = 442
        Me.lstN39_7.Visible = False
        '
        'lstN40_ID_0
        '
        Me.lstN40_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_ID_0.ItemHeight = 12
        Me.lstN40_ID_0.Location = New System.Drawing.Point(192, 137)
        Me.lstN40_ID_0.Name = "lstN40_ID_0"
        Me.lstN40_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN40_ID_0.TabIndex = 442
        Me.lstN40_ID_0.Visible = False
        '
        'lstN40_ID_1
        '
        Me.lstN40_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_ID_1.ItemHeight = 12
        Me.lstN40_ID_1.Location = New System.Drawing.Point(192, 151)
        Me.lstN40_ID_1.Name = "lstN40_ID_1"
        Me.lstN40_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN40_ID_1.TabIndex = 442
        Me.lstN40_ID_1.Visible = False
        '
        'lstN40_ID_2
        '
        Me.lstN40_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_ID_2.ItemHeight = 12
        Me.lstN40_ID_2.Location = New System.Drawing.Point(192, 166)
        Me.lstN40_ID_2.Name = "lstN40_ID_2"
        Me.lstN40_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN40_ID_2.TabIndex = 442
        Me.lstN40_ID_2.Visible = False
        '
        'lstN40_ID_3
        '
        Me.lstN40_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_ID_3.ItemHeight = 12
        Me.lstN40_ID_3.Location = New System.Drawing.Point(192, 181)
        Me.lstN40_ID_3.Name = "lstN40_ID_3"
        Me.lstN40_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN40_ID_3.TabIndex = 442
        Me.lstN40_ID_3.Visible = False
        '
        'lstN40_ID_4
        '
        Me.lstN40_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_ID_4.ItemHeight = 12
        Me.lstN40_ID_4.Location = New System.Drawing.Point(192, 197)
        Me.lstN40_ID_4.Name = "lstN40_ID_4"
        Me.lstN40_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN40_ID_4.TabIndex = 442
        Me.lstN40_ID_4.Visible = False
        '
        'lstN40_ID_5
        '
        Me.lstN40_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_ID_5.ItemHeight = 12
        Me.lstN40_ID_5.Location = New System.Drawing.Point(192, 211)
        Me.lstN40_ID_5.Name = "lstN40_ID_5"
        Me.lstN40_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN40_ID_5.TabIndex = 442
        Me.lstN40_ID_5.Visible = False
        '
        'lstN40_ID_6
        '
        Me.lstN40_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_ID_6.ItemHeight = 12
        Me.lstN40_ID_6.Location = New System.Drawing.Point(192, 229)
        Me.lstN40_ID_6.Name = "lstN40_ID_6"
        Me.lstN40_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN40_ID_6.TabIndex = 442
        Me.lstN40_ID_6.Visible = False
        '
        'lstN40_1
        '
        Me.lstN40_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_1.ItemHeight = 12
        Me.lstN40_1.Location = New System.Drawing.Point(180, 145)
        Me.lstN40_1.Name = "lstN40_1"
        Me.lstN40_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN40_1.TabIndex = 442
        Me.lstN40_1.Visible = False
        '
        'lstN40_2
        '
        Me.lstN40_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_2.ItemHeight = 12
        Me.lstN40_2.Location = New System.Drawing.Point(178, 160)
        Me.lstN40_2.Name = "lstN40_2"
        Me.lstN40_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN40_2.TabIndex = 442
        Me.lstN40_2.Visible = False
        '
        'lstN40_3
        '
        Me.lstN40_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_3.ItemHeight = 12
        Me.lstN40_3.Location = New System.Drawing.Point(178, 177)
        Me.lstN40_3.Name = "lstN40_3"
        Me.lstN40_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN40_3.TabIndex = 442
        Me.lstN40_3.Visible = False
        '
        'lstN40_4
        '
        Me.lstN40_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_4.ItemHeight = 12
        Me.lstN40_4.Location = New System.Drawing.Point(178, 194)
        Me.lstN40_4.Name = "lstN40_4"
        Me.lstN40_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN40_4.TabIndex = 442
        Me.lstN40_4.Visible = False
        '
        'lstN40_5
        '
        Me.lstN40_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_5.ItemHeight = 12
        Me.lstN40_5.Location = New System.Drawing.Point(178, 211)
        Me.lstN40_5.Name = "lstN40_5"
        Me.lstN40_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN40_5.TabIndex = 442
        Me.lstN40_5.Visible = False
        '
        'lstN40_6
        '
        Me.lstN40_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_6.ItemHeight = 12
        Me.lstN40_6.Location = New System.Drawing.Point(178, 228)
        Me.lstN40_6.Name = "lstN40_6"
        Me.lstN40_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN40_6.TabIndex = 442
        Me.lstN40_6.Visible = False
        '
        'lstN40_7
        '
        Me.lstN40_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN40_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN40_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN40_7.ItemHeight = 12
        Me.lstN40_7.Location = New System.Drawing.Point(178, 244)
        Me.lstN40_7.Name = "lstN40_7"
        Me.lstN40_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN40_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN40_7.TabIndex = 442
        Me.lstN40_7.Visible = False
        '
        'lstN41_ID_0
        '
        Me.lstN41_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_ID_0.ItemHeight = 12
        Me.lstN41_ID_0.Location = New System.Drawing.Point(192, 266)
        Me.lstN41_ID_0.Name = "lstN41_ID_0"
        Me.lstN41_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN41_ID_0.TabIndex = 442
        Me.lstN41_ID_0.Visible = False
        '
        'lstN41_ID_1
        '
        Me.lstN41_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_ID_1.ItemHeight = 12
        Me.lstN41_ID_1.Location = New System.Drawing.Point(192, 280)
        Me.lstN41_ID_1.Name = "lstN41_ID_1"
        Me.lstN41_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN41_ID_1.TabIndex = 442
        Me.lstN41_ID_1.Visible = False
        '
        'lstN41_ID_2
        '
        Me.lstN41_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_ID_2.ItemHeight = 12
        Me.lstN41_ID_2.Location = New System.Drawing.Point(194, 291)
        Me.lstN41_ID_2.Name = "lstN41_ID_2"
        Me.lstN41_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN41_ID_2.TabIndex = 442
        Me.lstN41_ID_2.Visible = False
        '
        'lstN41_ID_3
        '
        Me.lstN41_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_ID_3.ItemHeight = 12
        Me.lstN41_ID_3.Location = New System.Drawing.Point(192, 305)
        Me.lstN41_ID_3.Name = "lstN41_ID_3"
        Me.lstN41_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN41_ID_3.TabIndex = 442
        Me.lstN41_ID_3.Visible = False
        '
        'lstN41_ID_4
        '
        Me.lstN41_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_ID_4.ItemHeight = 12
        Me.lstN41_ID_4.Location = New System.Drawing.Point(192, 321)
        Me.lstN41_ID_4.Name = "lstN41_ID_4"
        Me.lstN41_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN41_ID_4.TabIndex = 442
        Me.lstN41_ID_4.Visible = False
        '
        'lstN41_ID_5
        '
        Me.lstN41_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_ID_5.ItemHeight = 12
        Me.lstN41_ID_5.Location = New System.Drawing.Point(192, 338)
        Me.lstN41_ID_5.Name = "lstN41_ID_5"
        Me.lstN41_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN41_ID_5.TabIndex = 442
        Me.lstN41_ID_5.Visible = False
        '
        'lstN41_ID_6
        '
        Me.lstN41_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_ID_6.ItemHeight = 12
        Me.lstN41_ID_6.Location = New System.Drawing.Point(192, 354)
        Me.lstN41_ID_6.Name = "lstN41_ID_6"
        Me.lstN41_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN41_ID_6.TabIndex = 442
        Me.lstN41_ID_6.Visible = False
        '
        'lstN41_ID_7
        '
        Me.lstN41_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_ID_7.ItemHeight = 12
        Me.lstN41_ID_7.Location = New System.Drawing.Point(192, 370)
        Me.lstN41_ID_7.Name = "lstN41_ID_7"
        Me.lstN41_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN41_ID_7.TabIndex = 442
        Me.lstN41_ID_7.Visible = False
        '
        'lstN41_0
        '
        Me.lstN41_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_0.ItemHeight = 12
        Me.lstN41_0.Location = New System.Drawing.Point(178, 266)
        Me.lstN41_0.Name = "lstN41_0"
        Me.lstN41_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN41_0.TabIndex = 442
        Me.lstN41_0.Visible = False
        '
        'lstN41_1
        '
        Me.lstN41_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_1.ItemHeight = 12
        Me.lstN41_1.Location = New System.Drawing.Point(178, 280)
        Me.lstN41_1.Name = "lstN41_1"
        Me.lstN41_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN41_1.TabIndex = 442
        Me.lstN41_1.Visible = False
        '
        'lstN41_2
        '
        Me.lstN41_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_2.ItemHeight = 12
        Me.lstN41_2.Location = New System.Drawing.Point(178, 290)
        Me.lstN41_2.Name = "lstN41_2"
        Me.lstN41_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN41_2.TabIndex = 442
        Me.lstN41_2.Visible = False
        '
        'lstN41_3
        '
        Me.lstN41_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_3.ItemHeight = 12
        Me.lstN41_3.Location = New System.Drawing.Point(180, 305)
        Me.lstN41_3.Name = "lstN41_3"
        Me.lstN41_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN41_3.TabIndex = 442
        Me.lstN41_3.Visible = False
        '
        'lstN41_4
        '
        Me.lstN41_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_4.ItemHeight = 12
        Me.lstN41_4.Location = New System.Drawing.Point(178, 321)
        Me.lstN41_4.Name = "lstN41_4"
        Me.lstN41_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN41_4.TabIndex = 442
        Me.lstN41_4.Visible = False
        '
        'lstN41_5
        '
        Me.lstN41_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_5.ItemHeight = 12
        Me.lstN41_5.Location = New System.Drawing.Point(178, 338)
        Me.lstN41_5.Name = "lstN41_5"
        Me.lstN41_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN41_5.TabIndex = 442
        Me.lstN41_5.Visible = False
        '
        'lstN41_6
        '
        Me.lstN41_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_6.ItemHeight = 12
        Me.lstN41_6.Location = New System.Drawing.Point(178, 354)
        Me.lstN41_6.Name = "lstN41_6"
        Me.lstN41_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN41_6.TabIndex = 442
        Me.lstN41_6.Visible = False
        '
        'lstN41_7
        '
        Me.lstN41_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN41_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN41_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN41_7.ItemHeight = 12
        Me.lstN41_7.Location = New System.Drawing.Point(178, 370)
        Me.lstN41_7.Name = "lstN41_7"
        Me.lstN41_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN41_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN41_7.TabIndex = 442
        Me.lstN41_7.Visible = False
        '
        'lstN42_ID_0
        '
        Me.lstN42_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_ID_0.ItemHeight = 12
        Me.lstN42_ID_0.Location = New System.Drawing.Point(194, 394)
        Me.lstN42_ID_0.Name = "lstN42_ID_0"
        Me.lstN42_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN42_ID_0.TabIndex = 442
        Me.lstN42_ID_0.Visible = False
        '
        'lstN42_ID_1
        '
        Me.lstN42_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_ID_1.ItemHeight = 12
        Me.lstN42_ID_1.Location = New System.Drawing.Point(194, 410)
        Me.lstN42_ID_1.Name = "lstN42_ID_1"
        Me.lstN42_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN42_ID_1.TabIndex = 442
        Me.lstN42_ID_1.Visible = False
        '
        'lstN42_ID_2
        '
        Me.lstN42_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_ID_2.ItemHeight = 12
        Me.lstN42_ID_2.Location = New System.Drawing.Point(194, 423)
        Me.lstN42_ID_2.Name = "lstN42_ID_2"
        Me.lstN42_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN42_ID_2.TabIndex = 442
        Me.lstN42_ID_2.Visible = False
        '
        'lstN42_ID_3
        '
        Me.lstN42_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_ID_3.ItemHeight = 12
        Me.lstN42_ID_3.Location = New System.Drawing.Point(194, 438)
        Me.lstN42_ID_3.Name = "lstN42_ID_3"
        Me.lstN42_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN42_ID_3.TabIndex = 442
        Me.lstN42_ID_3.Visible = False
        '
        'lstN42_ID_4
        '
        Me.lstN42_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_ID_4.ItemHeight = 12
        Me.lstN42_ID_4.Location = New System.Drawing.Point(194, 453)
        Me.lstN42_ID_4.Name = "lstN42_ID_4"
        Me.lstN42_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN42_ID_4.TabIndex = 442
        Me.lstN42_ID_4.Visible = False
        '
        'lstN42_ID_5
        '
        Me.lstN42_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_ID_5.ItemHeight = 12
        Me.lstN42_ID_5.Location = New System.Drawing.Point(194, 467)
        Me.lstN42_ID_5.Name = "lstN42_ID_5"
        Me.lstN42_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN42_ID_5.TabIndex = 442
        Me.lstN42_ID_5.Visible = False
        '
        'lstN42_ID_6
        '
        Me.lstN42_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_ID_6.ItemHeight = 12
        Me.lstN42_ID_6.Location = New System.Drawing.Point(194, 484)
        Me.lstN42_ID_6.Name = "lstN42_ID_6"
        Me.lstN42_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN42_ID_6.TabIndex = 442
        Me.lstN42_ID_6.Visible = False
        '
        'lstN42_ID_7
        '
        Me.lstN42_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_ID_7.ItemHeight = 12
        Me.lstN42_ID_7.Location = New System.Drawing.Point(194, 498)
        Me.lstN42_ID_7.Name = "lstN42_ID_7"
        Me.lstN42_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN42_ID_7.TabIndex = 442
        Me.lstN42_ID_7.Visible = False
        '
        'lstN42_0
        '
        Me.lstN42_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_0.ItemHeight = 12
        Me.lstN42_0.Location = New System.Drawing.Point(180, 396)
        Me.lstN42_0.Name = "lstN42_0"
        Me.lstN42_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN42_0.TabIndex = 442
        Me.lstN42_0.Visible = False
        '
        'lstN42_1
        '
        Me.lstN42_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_1.ItemHeight = 12
        Me.lstN42_1.Location = New System.Drawing.Point(180, 411)
        Me.lstN42_1.Name = "lstN42_1"
        Me.lstN42_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN42_1.TabIndex = 442
        Me.lstN42_1.Visible = False
        '
        'lstN42_2
        '
        Me.lstN42_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_2.ItemHeight = 12
        Me.lstN42_2.Location = New System.Drawing.Point(180, 425)
        Me.lstN42_2.Name = "lstN42_2"
        Me.lstN42_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN42_2.TabIndex = 442
        Me.lstN42_2.Visible = False
        '
        'lstN42_3
        '
        Me.lstN42_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_3.ItemHeight = 12
        Me.lstN42_3.Location = New System.Drawing.Point(180, 438)
        Me.lstN42_3.Name = "lstN42_3"
        Me.lstN42_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN42_3.TabIndex = 442
        Me.lstN42_3.Visible = False
        '
        'lstN42_4
        '
        Me.lstN42_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_4.ItemHeight = 12
        Me.lstN42_4.Location = New System.Drawing.Point(180, 455)
        Me.lstN42_4.Name = "lstN42_4"
        Me.lstN42_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN42_4.TabIndex = 442
        Me.lstN42_4.Visible = False
        '
        'lstN42_5
        '
        Me.lstN42_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_5.ItemHeight = 12
        Me.lstN42_5.Location = New System.Drawing.Point(180, 468)
        Me.lstN42_5.Name = "lstN42_5"
        Me.lstN42_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN42_5.TabIndex = 442
        Me.lstN42_5.Visible = False
        '
        'lstN42_6
        '
        Me.lstN42_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_6.ItemHeight = 12
        Me.lstN42_6.Location = New System.Drawing.Point(180, 484)
        Me.lstN42_6.Name = "lstN42_6"
        Me.lstN42_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN42_6.TabIndex = 442
        Me.lstN42_6.Visible = False
        '
        'lstN42_7
        '
        Me.lstN42_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN42_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN42_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN42_7.ItemHeight = 12
        Me.lstN42_7.Location = New System.Drawing.Point(180, 498)
        Me.lstN42_7.Name = "lstN42_7"
        Me.lstN42_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN42_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN42_7.TabIndex = 442
        Me.lstN42_7.Visible = False
        '
        'lstN47_ID_0
        '
        Me.lstN47_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_ID_0.ItemHeight = 12
        Me.lstN47_ID_0.Location = New System.Drawing.Point(390, 10)
        Me.lstN47_ID_0.Name = "lstN47_ID_0"
        Me.lstN47_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN47_ID_0.TabIndex = 442
        Me.lstN47_ID_0.Visible = False
        '
        'lstN47_ID_1
        '
        Me.lstN47_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_ID_1.ItemHeight = 12
        Me.lstN47_ID_1.Location = New System.Drawing.Point(390, 25)
        Me.lstN47_ID_1.Name = "lstN47_ID_1"
        Me.lstN47_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN47_ID_1.TabIndex = 442
        Me.lstN47_ID_1.Visible = False
        '
        'lstN47_ID_2
        '
        Me.lstN47_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_ID_2.ItemHeight = 12
        Me.lstN47_ID_2.Location = New System.Drawing.Point(390, 38)
        Me.lstN47_ID_2.Name = "lstN47_ID_2"
        Me.lstN47_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN47_ID_2.TabIndex = 442
        Me.lstN47_ID_2.Visible = False
        '
        'lstN47_ID_3
        '
        Me.lstN47_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_ID_3.ItemHeight = 12
        Me.lstN47_ID_3.Location = New System.Drawing.Point(390, 54)
        Me.lstN47_ID_3.Name = "lstN47_ID_3"
        Me.lstN47_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN47_ID_3.TabIndex = 442
        Me.lstN47_ID_3.Visible = False
        '
        'lstN47_ID_4
        '
        Me.lstN47_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_ID_4.ItemHeight = 12
        Me.lstN47_ID_4.Location = New System.Drawing.Point(390, 70)
        Me.lstN47_ID_4.Name = "lstN47_ID_4"
        Me.lstN47_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN47_ID_4.TabIndex = 442
        Me.lstN47_ID_4.Visible = False
        '
        'lstN47_ID_5
        '
        Me.lstN47_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_ID_5.ItemHeight = 12
        Me.lstN47_ID_5.Location = New System.Drawing.Point(390, 86)
        Me.lstN47_ID_5.Name = "lstN47_ID_5"
        Me.lstN47_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN47_ID_5.TabIndex = 442
        Me.lstN47_ID_5.Visible = False
        '
        'lstN47_ID_6
        '
        Me.lstN47_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_ID_6.ItemHeight = 12
        Me.lstN47_ID_6.Location = New System.Drawing.Point(390, 100)
        Me.lstN47_ID_6.Name = "lstN47_ID_6"
        Me.lstN47_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN47_ID_6.TabIndex = 442
        Me.lstN47_ID_6.Visible = False
        '
        'lstN47_ID_7
        '
        Me.lstN47_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_ID_7.ItemHeight = 12
        Me.lstN47_ID_7.Location = New System.Drawing.Point(390, 114)
        Me.lstN47_ID_7.Name = "lstN47_ID_7"
        Me.lstN47_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN47_ID_7.TabIndex = 442
        Me.lstN47_ID_7.Visible = False
        '
        'lstN47_0
        '
        Me.lstN47_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_0.ItemHeight = 12
        Me.lstN47_0.Location = New System.Drawing.Point(375, 10)
        Me.lstN47_0.Name = "lstN47_0"
        Me.lstN47_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN47_0.TabIndex = 442
        Me.lstN47_0.Visible = False
        '
        'lstN47_1
        '
        Me.lstN47_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_1.ItemHeight = 12
        Me.lstN47_1.Location = New System.Drawing.Point(375, 23)
        Me.lstN47_1.Name = "lstN47_1"
        Me.lstN47_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN47_1.TabIndex = 442
        Me.lstN47_1.Visible = False
        '
        'lstN47_2
        '
        Me.lstN47_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_2.ItemHeight = 12
        Me.lstN47_2.Location = New System.Drawing.Point(375, 38)
        Me.lstN47_2.Name = "lstN47_2"
        Me.lstN47_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN47_2.TabIndex = 442
        Me.lstN47_2.Visible = False
        '
        'lstN47_3
        '
        Me.lstN47_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_3.ItemHeight = 12
        Me.lstN47_3.Location = New System.Drawing.Point(375, 54)
        Me.lstN47_3.Name = "lstN47_3"
        Me.lstN47_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN47_3.TabIndex = 442
        Me.lstN47_3.Visible = False
        '
        'lstN47_4
        '
        Me.lstN47_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_4.ItemHeight = 12
        Me.lstN47_4.Location = New System.Drawing.Point(375, 70)
        Me.lstN47_4.Name = "lstN47_4"
        Me.lstN47_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN47_4.TabIndex = 442
        Me.lstN47_4.Visible = False
        '
        'lstN47_5
        '
        Me.lstN47_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_5.ItemHeight = 12
        Me.lstN47_5.Location = New System.Drawing.Point(375, 87)
        Me.lstN47_5.Name = "lstN47_5"
        Me.lstN47_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN47_5.TabIndex = 442
        Me.lstN47_5.Visible = False
        '
        'lstN47_6
        '
        Me.lstN47_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_6.ItemHeight = 12
        Me.lstN47_6.Location = New System.Drawing.Point(375, 101)
        Me.lstN47_6.Name = "lstN47_6"
        Me.lstN47_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN47_6.TabIndex = 442
        Me.lstN47_6.Visible = False
        '
        'lstN47_7
        '
        Me.lstN47_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN47_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN47_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN47_7.ItemHeight = 12
        Me.lstN47_7.Location = New System.Drawing.Point(375, 116)
        Me.lstN47_7.Name = "lstN47_7"
        Me.lstN47_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN47_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN47_7.TabIndex = 442
        Me.lstN47_7.Visible = False
        '
        'lstN48_ID_7
        '
        Me.lstN48_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_ID_7.ItemHeight = 12
        Me.lstN48_ID_7.Location = New System.Drawing.Point(390, 239)
        Me.lstN48_ID_7.Name = "lstN48_ID_7"
        Me.lstN48_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN48_ID_7.TabIndex = 442
        Me.lstN48_ID_7.Visible = False
        '
        'lstN48_7
        '
        Me.lstN48_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_7.ItemHeight = 12
        Me.lstN48_7.Location = New System.Drawing.Point(375, 240)
        Me.lstN48_7.Name = "lstN48_7"
        Me.lstN48_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN48_7.TabIndex = 442
        Me.lstN48_7.Visible = False
        '
        'lstN48_ID_6
        '
        Me.lstN48_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_ID_6.ItemHeight = 12
        Me.lstN48_ID_6.Location = New System.Drawing.Point(390, 226)
        Me.lstN48_ID_6.Name = "lstN48_ID_6"
        Me.lstN48_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN48_ID_6.TabIndex = 442
        Me.lstN48_ID_6.Visible = False
        '
        'lstN49_ID_7
        '
        Me.lstN49_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN49_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN49_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN49_ID_7.ItemHeight = 12
        Me.lstN49_ID_7.Location = New System.Drawing.Point(390, 371)
        Me.lstN49_ID_7.Name = "lstN49_ID_7"
        Me.lstN49_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN49_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN49_ID_7.TabIndex = 442
        Me.lstN49_ID_7.Visible = False
        '
        'lstN48_ID_5
        '
        Me.lstN48_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_ID_5.ItemHeight = 12
        Me.lstN48_ID_5.Location = New System.Drawing.Point(390, 211)
        Me.lstN48_ID_5.Name = "lstN48_ID_5"
        Me.lstN48_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN48_ID_5.TabIndex = 442
        Me.lstN48_ID_5.Visible = False
        '
        'lstN48_6
        '
        Me.lstN48_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_6.ItemHeight = 12
        Me.lstN48_6.Location = New System.Drawing.Point(375, 226)
        Me.lstN48_6.Name = "lstN48_6"
        Me.lstN48_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN48_6.TabIndex = 442
        Me.lstN48_6.Visible = False
        '
        'lstN48_ID_4
        '
        Me.lstN48_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_ID_4.ItemHeight = 12
        Me.lstN48_ID_4.Location = New System.Drawing.Point(390, 197)
        Me.lstN48_ID_4.Name = "lstN48_ID_4"
        Me.lstN48_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN48_ID_4.TabIndex = 442
        Me.lstN48_ID_4.Visible = False
        '
        'lstN49_7
        '
        Me.lstN49_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN49_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN49_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN49_7.ItemHeight = 12
        Me.lstN49_7.Location = New System.Drawing.Point(375, 371)
        Me.lstN49_7.Name = "lstN49_7"
        Me.lstN49_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN49_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN49_7.TabIndex = 442
        Me.lstN49_7.Visible = False
        '
        'lstN48_ID_3
        '
        Me.lstN48_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_ID_3.ItemHeight = 12
        Me.lstN48_ID_3.Location = New System.Drawing.Point(390, 181)
        Me.lstN48_ID_3.Name = "lstN48_ID_3"
        Me.lstN48_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN48_ID_3.TabIndex = 442
        Me.lstN48_ID_3.Visible = False
        '
        'lstN48_5
        '
        Me.lstN48_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_5.ItemHeight = 12
        Me.lstN48_5.Location = New System.Drawing.Point(375, 209)
        Me.lstN48_5.Name = "lstN48_5"
        Me.lstN48_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN48_5.TabIndex = 442
        Me.lstN48_5.Visible = False
        '
        'lstN48_ID_2
        '
        Me.lstN48_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_ID_2.ItemHeight = 12
        Me.lstN48_ID_2.Location = New System.Drawing.Point(390, 171)
        Me.lstN48_ID_2.Name = "lstN48_ID_2"
        Me.lstN48_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN48_ID_2.TabIndex = 442
        Me.lstN48_ID_2.Visible = False
        '
        'lstN48_ID_1
        '
        Me.lstN48_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_ID_1.ItemHeight = 12
        Me.lstN48_ID_1.Location = New System.Drawing.Point(390, 157)
        Me.lstN48_ID_1.Name = "lstN48_ID_1"
        Me.lstN48_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN48_ID_1.TabIndex = 442
        Me.lstN48_ID_1.Visible = False
        '
        'lstN49_ID_5
        '
        Me.lstN49_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN49_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN49_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN49_ID_5.ItemHeight = 12
        Me.lstN49_ID_5.Location = New System.Drawing.Point(390, 343)
        Me.lstN49_ID_5.Name = "lstN49_ID_5"
        Me.lstN49_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN49_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN49_ID_5.TabIndex = 442
        Me.lstN49_ID_5.Visible = False
        '
        'lstN48_ID_0
        '
        Me.lstN48_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_ID_0.ItemHeight = 12
        Me.lstN48_ID_0.Location = New System.Drawing.Point(390, 144)
        Me.lstN48_ID_0.Name = "lstN48_ID_0"
        Me.lstN48_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN48_ID_0.TabIndex = 442
        Me.lstN48_ID_0.Visible = False
        '
        'lstN48_4
        '
        Me.lstN48_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_4.ItemHeight = 12
        Me.lstN48_4.Location = New System.Drawing.Point(375, 194)
        Me.lstN48_4.Name = "lstN48_4"
        Me.lstN48_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN48_4.TabIndex = 442
        Me.lstN48_4.Visible = False
        '
        'lstN48_3
        '
        Me.lstN48_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_3.ItemHeight = 12
        Me.lstN48_3.Location = New System.Drawing.Point(375, 181)
        Me.lstN48_3.Name = "lstN48_3"
        Me.lstN48_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN48_3.TabIndex = 442
        Me.lstN48_3.Visible = False
        '
        'lstN48_2
        '
        Me.lstN48_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN48_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN48_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN48_2.ItemHeight = 12
        Me.lstN48_2.Location = New System.Drawing.Point(375, 171)
        Me.lstN48_2.Name = "lstN48_2"
        Me.lstN48_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN48_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN48_2.TabIndex = 442
        Me.lstN48_2.Visible = False
        '
        'lstN49_ID_4
        '
        Me.lstN49_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN49_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN49_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN49_ID_4.ItemHeight = 12
        Me.lstN49_ID_4.Location = New System.Drawing.Point(390, 332)
        Me.lstN49_ID_4.Name = "lstN49_ID_4"
        Me.lstN49_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN49_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN49_ID_4.TabIndex = 442
    End Sub

End Class
