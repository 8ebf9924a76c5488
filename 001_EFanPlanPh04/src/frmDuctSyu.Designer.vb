<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDuctSyu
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblStatic_0 = New System.Windows.Forms.Label()
        Me.lblHinban = New System.Windows.Forms.Label()
        Me.lblStatic_1 = New System.Windows.Forms.Label()
        Me.cboSyu = New System.Windows.Forms.ComboBox()
        Me.lstSyurui = New System.Windows.Forms.ListBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblStatic_0
        '
        Me.lblStatic_0.AutoSize = True
        Me.lblStatic_0.Location = New System.Drawing.Point(46, 24)
        Me.lblStatic_0.Name = "lblStatic_0"
        Me.lblStatic_0.Size = New System.Drawing.Size(41, 12)
        Me.lblStatic_0.TabIndex = 3
        Me.lblStatic_0.Text = "品番："
        '
        'lblHinban
        '
        Me.lblHinban.AutoSize = True
        Me.lblHinban.Location = New System.Drawing.Point(112, 24)
        Me.lblHinban.Name = "lblHinban"
        Me.lblHinban.Size = New System.Drawing.Size(0, 12)
        Me.lblHinban.TabIndex = 4
        '
        'lblStatic_1
        '
        Me.lblStatic_1.AutoSize = True
        Me.lblStatic_1.Location = New System.Drawing.Point(46, 58)
        Me.lblStatic_1.Name = "lblStatic_1"
        Me.lblStatic_1.Size = New System.Drawing.Size(60, 12)
        Me.lblStatic_1.TabIndex = 5
        Me.lblStatic_1.Text = "ダクト種類："
        '
        'cboSyu
        '
        Me.cboSyu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSyu.FormattingEnabled = True
        Me.cboSyu.Location = New System.Drawing.Point(112, 55)
        Me.cboSyu.Name = "cboSyu"
        Me.cboSyu.Size = New System.Drawing.Size(194, 20)
        Me.cboSyu.TabIndex = 0
        '
        'lstSyurui
        '
        Me.lstSyurui.FormattingEnabled = True
        Me.lstSyurui.ItemHeight = 12
        Me.lstSyurui.Location = New System.Drawing.Point(312, 55)
        Me.lstSyurui.Name = "lstSyurui"
        Me.lstSyurui.Size = New System.Drawing.Size(28, 16)
        Me.lstSyurui.TabIndex = 6
        Me.lstSyurui.Visible = False
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(201, 100)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 1
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(274, 100)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Text = "キャンセル"
        '
        'frmDuctSyu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(356, 136)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.lstSyurui)
        Me.Controls.Add(Me.cboSyu)
        Me.Controls.Add(Me.lblStatic_1)
        Me.Controls.Add(Me.lblHinban)
        Me.Controls.Add(Me.lblStatic_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDuctSyu"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ダクト種類変更"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStatic_0 As System.Windows.Forms.Label
    Friend WithEvents lblHinban As System.Windows.Forms.Label
    Friend WithEvents lblStatic_1 As System.Windows.Forms.Label
    Friend WithEvents cboSyu As System.Windows.Forms.ComboBox
    Friend WithEvents lstSyurui As System.Windows.Forms.ListBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
