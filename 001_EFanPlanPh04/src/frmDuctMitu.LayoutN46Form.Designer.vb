Partial Class frmDuctMitu
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart20()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDuctMitu))
        '
        'lstN46_ID_0
        '
        Me.lstN46_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN46_ID_0.TabIndex = 517
        Me.lstN46_ID_0.Visible = False
        '
        'lstN46_ID_1
        '
        Me.lstN46_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_ID_1.ItemHeight = 12
        Me.lstN46_ID_1.Location = New System.Drawing.Point(292, 410)
        Me.lstN46_ID_1.Name = "lstN46_ID_1"
        Me.lstN46_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN46_ID_1.TabIndex = 518
        Me.lstN46_ID_1.Visible = False
        '
        'lstN46_ID_2
        '
        Me.lstN46_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_ID_2.ItemHeight = 12
        Me.lstN46_ID_2.Location = New System.Drawing.Point(292, 424)
        Me.lstN46_ID_2.Name = "lstN46_ID_2"
        Me.lstN46_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN46_ID_2.TabIndex = 515
        Me.lstN46_ID_2.Visible = False
        '
        'lstN46_ID_3
        '
        Me.lstN46_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_ID_3.ItemHeight = 12
        Me.lstN46_ID_3.Location = New System.Drawing.Point(292, 439)
        Me.lstN46_ID_3.Name = "lstN46_ID_3"
        Me.lstN46_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN46_ID_3.TabIndex = 516
        Me.lstN46_ID_3.Visible = False
        '
        'lstN46_ID_4
        '
        Me.lstN46_ID_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_ID_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_ID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_ID_4.ItemHeight = 12
        Me.lstN46_ID_4.Location = New System.Drawing.Point(292, 455)
        Me.lstN46_ID_4.Name = "lstN46_ID_4"
        Me.lstN46_ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_ID_4.Size = New System.Drawing.Size(65, 16)
        Me.lstN46_ID_4.TabIndex = 521
        Me.lstN46_ID_4.Visible = False
        '
        'lstN46_ID_5
        '
        Me.lstN46_ID_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_ID_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_ID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_ID_5.ItemHeight = 12
        Me.lstN46_ID_5.Location = New System.Drawing.Point(292, 472)
        Me.lstN46_ID_5.Name = "lstN46_ID_5"
        Me.lstN46_ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_ID_5.Size = New System.Drawing.Size(65, 16)
        Me.lstN46_ID_5.TabIndex = 522
        Me.lstN46_ID_5.Visible = False
        '
        'lstN46_ID_6
        '
        Me.lstN46_ID_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_ID_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_ID_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_ID_6.ItemHeight = 12
        Me.lstN46_ID_6.Location = New System.Drawing.Point(292, 486)
        Me.lstN46_ID_6.Name = "lstN46_ID_6"
        Me.lstN46_ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_ID_6.Size = New System.Drawing.Size(65, 16)
        Me.lstN46_ID_6.TabIndex = 519
        Me.lstN46_ID_6.Visible = False
        '
        'lstN46_ID_7
        '
        Me.lstN46_ID_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_ID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_ID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_ID_7.ItemHeight = 12
        Me.lstN46_ID_7.Location = New System.Drawing.Point(292, 502)
        Me.lstN46_ID_7.Name = "lstN46_ID_7"
        Me.lstN46_ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_ID_7.Size = New System.Drawing.Size(65, 16)
        Me.lstN46_ID_7.TabIndex = 520
        Me.lstN46_ID_7.Visible = False
        '
        'lstN46_0
        '
        Me.lstN46_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_0.ItemHeight = 12
        Me.lstN46_0.Location = New System.Drawing.Point(278, 395)
        Me.lstN46_0.Name = "lstN46_0"
        Me.lstN46_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN46_0.TabIndex = 509
        Me.lstN46_0.Visible = False
        '
        'lstN46_1
        '
        Me.lstN46_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_1.ItemHeight = 12
        Me.lstN46_1.Location = New System.Drawing.Point(278, 408)
        Me.lstN46_1.Name = "lstN46_1"
        Me.lstN46_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN46_1.TabIndex = 510
        Me.lstN46_1.Visible = False
        '
        'lstN46_2
        '
        Me.lstN46_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_2.ItemHeight = 12
        Me.lstN46_2.Location = New System.Drawing.Point(278, 424)
        Me.lstN46_2.Name = "lstN46_2"
        Me.lstN46_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN46_2.TabIndex = 507
        Me.lstN46_2.Visible = False
        '
        'lstN46_3
        '
        Me.lstN46_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_3.ItemHeight = 12
        Me.lstN46_3.Location = New System.Drawing.Point(278, 438)
        Me.lstN46_3.Name = "lstN46_3"
        Me.lstN46_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN46_3.TabIndex = 508
        Me.lstN46_3.Visible = False
        '
        'lstN46_4
        '
        Me.lstN46_4.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_4.ItemHeight = 12
        Me.lstN46_4.Location = New System.Drawing.Point(276, 455)
        Me.lstN46_4.Name = "lstN46_4"
        Me.lstN46_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_4.Size = New System.Drawing.Size(50, 16)
        Me.lstN46_4.TabIndex = 513
        Me.lstN46_4.Visible = False
        '
        'lstN46_5
        '
        Me.lstN46_5.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_5.ItemHeight = 12
        Me.lstN46_5.Location = New System.Drawing.Point(278, 469)
        Me.lstN46_5.Name = "lstN46_5"
        Me.lstN46_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_5.Size = New System.Drawing.Size(50, 16)
        Me.lstN46_5.TabIndex = 514
        Me.lstN46_5.Visible = False
        '
        'lstN46_6
        '
        Me.lstN46_6.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_6.ItemHeight = 12
        Me.lstN46_6.Location = New System.Drawing.Point(276, 484)
        Me.lstN46_6.Name = "lstN46_6"
        Me.lstN46_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_6.Size = New System.Drawing.Size(50, 16)
        Me.lstN46_6.TabIndex = 511
        Me.lstN46_6.Visible = False
        '
        'lstN46_7
        '
        Me.lstN46_7.BackColor = System.Drawing.SystemColors.Window
        Me.lstN46_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN46_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN46_7.ItemHeight = 12
        Me.lstN46_7.Location = New System.Drawing.Point(276, 501)
        Me.lstN46_7.Name = "lstN46_7"
        Me.lstN46_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN46_7.Size = New System.Drawing.Size(50, 16)
        Me.lstN46_7.TabIndex = 512
        Me.lstN46_7.Visible = False
        '
        'frmDuctMitu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(747, 567)
        Me.Controls.Add(Me.Pan_N2)
        Me.Controls.Add(Me.Pan_N1)
        Me.Controls.Add(Me.flexHontaiOut)
        Me.Controls.Add(Me.pan_S1)
        Me.Controls.Add(Me.Pan_N0)
        Me.Controls.Add(Me.Pan_S0)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lbletcFYVB)
        Me.Controls.Add(Me.lstN3N4P)
        Me.Controls.Add(Me.flexConnWork)
        Me.Controls.Add(Me.lblTugite)
        Me.Controls.Add(Me.flexBuzaiOut)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblDummy)
        Me.Controls.Add(Me.flexNeedLen)
        Me.Controls.Add(Me.flexWork)
        Me.Controls.Add(Me.flexDuctList)
        Me.Controls.Add(Me.lstX0)
        Me.Controls.Add(Me.cmdCopy_1)
        Me.Controls.Add(Me.cmdCopy_0)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.cmdCansel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblStatic_1)
        Me.Controls.Add(Me.lblStatic_0)
        Me.Controls.Add(Me.lblHandIn)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmDuctMitu"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ダクト品番組合せの確認・設定"
        CType(Me.flexDuctList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexWork, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexNeedLen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.flexBuzaiOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flexConnWork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Pan_N0.ResumeLayout(False)
        Me.Pan_S0.ResumeLayout(False)
        CType(Me.flexNS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_N1.ResumeLayout(False)
        Me.pan_S1.ResumeLayout(False)
        CType(Me.flexHontaiOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_N2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
