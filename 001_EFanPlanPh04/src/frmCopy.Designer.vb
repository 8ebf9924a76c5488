<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopy
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gboxSyori = New System.Windows.Forms.GroupBox
        Me.TxtKanriNo = New System.Windows.Forms.TextBox
        Me.lblKanriNo = New System.Windows.Forms.Label
        Me.optSyori_2 = New System.Windows.Forms.RadioButton
        Me.optSyori_1 = New System.Windows.Forms.RadioButton
        Me.optSyori_0 = New System.Windows.Forms.RadioButton
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.dgView = New System.Windows.Forms.DataGridView
        Me.gboxSyori.SuspendLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gboxSyori
        '
        Me.gboxSyori.Controls.Add(Me.TxtKanriNo)
        Me.gboxSyori.Controls.Add(Me.lblKanriNo)
        Me.gboxSyori.Controls.Add(Me.optSyori_2)
        Me.gboxSyori.Controls.Add(Me.optSyori_1)
        Me.gboxSyori.Controls.Add(Me.optSyori_0)
        Me.gboxSyori.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gboxSyori.Location = New System.Drawing.Point(14, 24)
        Me.gboxSyori.Name = "gboxSyori"
        Me.gboxSyori.Size = New System.Drawing.Size(439, 159)
        Me.gboxSyori.TabIndex = 1
        Me.gboxSyori.TabStop = False
        Me.gboxSyori.Text = "【物件ﾌｧｲﾙ保存方法の確認】"
        '
        'TxtKanriNo
        '
        Me.TxtKanriNo.Location = New System.Drawing.Point(253, 76)
        Me.TxtKanriNo.Name = "TxtKanriNo"
        Me.TxtKanriNo.Size = New System.Drawing.Size(170, 20)
        Me.TxtKanriNo.TabIndex = 4
        Me.TxtKanriNo.Text = "12345678901234567890"
        '
        'lblKanriNo
        '
        Me.lblKanriNo.AutoSize = True
        Me.lblKanriNo.ForeColor = System.Drawing.Color.Blue
        Me.lblKanriNo.Location = New System.Drawing.Point(253, 42)
        Me.lblKanriNo.Name = "lblKanriNo"
        Me.lblKanriNo.Size = New System.Drawing.Size(49, 13)
        Me.lblKanriNo.TabIndex = 3
        Me.lblKanriNo.Text = "Label1"
        '
        'optSyori_2
        '
        Me.optSyori_2.AutoSize = True
        Me.optSyori_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optSyori_2.Location = New System.Drawing.Point(27, 115)
        Me.optSyori_2.Name = "optSyori_2"
        Me.optSyori_2.Size = New System.Drawing.Size(269, 17)
        Me.optSyori_2.TabIndex = 2
        Me.optSyori_2.Text = "保存しない　（追加・修正内容が破棄されます）"
        Me.optSyori_2.UseVisualStyleBackColor = True
        '
        'optSyori_1
        '
        Me.optSyori_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optSyori_1.Location = New System.Drawing.Point(27, 77)
        Me.optSyori_1.Name = "optSyori_1"
        Me.optSyori_1.Size = New System.Drawing.Size(220, 17)
        Me.optSyori_1.TabIndex = 1
        Me.optSyori_1.Text = "別管理Noとして保存　　 新管理No："
        Me.optSyori_1.UseVisualStyleBackColor = True
        '
        'optSyori_0
        '
        Me.optSyori_0.Checked = True
        Me.optSyori_0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optSyori_0.Location = New System.Drawing.Point(27, 40)
        Me.optSyori_0.Name = "optSyori_0"
        Me.optSyori_0.Size = New System.Drawing.Size(220, 17)
        Me.optSyori_0.TabIndex = 0
        Me.optSyori_0.TabStop = True
        Me.optSyori_0.Text = "現在の管理Noで保存　　　管理No：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.optSyori_0.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(313, 202)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 2
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(386, 202)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 3
        Me.Cancel_Button.Text = "キャンセル"
        '
        'dgView
        '
        Me.dgView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgView.Location = New System.Drawing.Point(203, 198)
        Me.dgView.Name = "dgView"
        Me.dgView.RowTemplate.Height = 21
        Me.dgView.Size = New System.Drawing.Size(15, 25)
        Me.dgView.TabIndex = 4
        Me.dgView.Visible = False
        '
        'frmCopy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(465, 236)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.gboxSyori)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCopy"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "物件ファイル更新の確認"
        Me.gboxSyori.ResumeLayout(False)
        Me.gboxSyori.PerformLayout()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxSyori As System.Windows.Forms.GroupBox
    Friend WithEvents optSyori_0 As System.Windows.Forms.RadioButton
    Friend WithEvents optSyori_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optSyori_2 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtKanriNo As System.Windows.Forms.TextBox
    Friend WithEvents lblKanriNo As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
End Class
