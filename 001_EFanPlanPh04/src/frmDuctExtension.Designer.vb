<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDuctExtension
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lstSyurui = New System.Windows.Forms.ListBox()
        Me.cboSyu = New System.Windows.Forms.ComboBox()
        Me.lblStatic_0 = New System.Windows.Forms.Label()
        Me.gpExtension = New System.Windows.Forms.GroupBox()
        Me.optExtension_1 = New System.Windows.Forms.RadioButton()
        Me.optExtension_0 = New System.Windows.Forms.RadioButton()
        Me.lblStatic_2 = New System.Windows.Forms.Label()
        Me.txtDuctLen = New System.Windows.Forms.TextBox()
        Me.lblStatic_1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gpExtension.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(198, 185)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'lstSyurui
        '
        Me.lstSyurui.FormattingEnabled = True
        Me.lstSyurui.ItemHeight = 12
        Me.lstSyurui.Location = New System.Drawing.Point(280, 134)
        Me.lstSyurui.Name = "lstSyurui"
        Me.lstSyurui.Size = New System.Drawing.Size(28, 16)
        Me.lstSyurui.TabIndex = 6
        Me.lstSyurui.Visible = False
        '
        'cboSyu
        '
        Me.cboSyu.FormattingEnabled = True
        Me.cboSyu.Location = New System.Drawing.Point(112, 108)
        Me.cboSyu.Name = "cboSyu"
        Me.cboSyu.Size = New System.Drawing.Size(194, 20)
        Me.cboSyu.TabIndex = 1
        '
        'lblStatic_0
        '
        Me.lblStatic_0.AutoSize = True
        Me.lblStatic_0.Location = New System.Drawing.Point(46, 111)
        Me.lblStatic_0.Name = "lblStatic_0"
        Me.lblStatic_0.Size = New System.Drawing.Size(60, 12)
        Me.lblStatic_0.TabIndex = 4
        Me.lblStatic_0.Text = "ダクト種類："
        '
        'gpExtension
        '
        Me.gpExtension.Controls.Add(Me.optExtension_1)
        Me.gpExtension.Controls.Add(Me.optExtension_0)
        Me.gpExtension.Location = New System.Drawing.Point(48, 38)
        Me.gpExtension.Name = "gpExtension"
        Me.gpExtension.Size = New System.Drawing.Size(258, 41)
        Me.gpExtension.TabIndex = 0
        Me.gpExtension.TabStop = False
        '
        'optExtension_1
        '
        Me.optExtension_1.AutoSize = True
        Me.optExtension_1.Location = New System.Drawing.Point(145, 18)
        Me.optExtension_1.Name = "optExtension_1"
        Me.optExtension_1.Size = New System.Drawing.Size(90, 16)
        Me.optExtension_1.TabIndex = 1
        Me.optExtension_1.TabStop = True
        Me.optExtension_1.Text = "ダクト延長あり"
        Me.optExtension_1.UseVisualStyleBackColor = True
        '
        'optExtension_0
        '
        Me.optExtension_0.AutoSize = True
        Me.optExtension_0.Location = New System.Drawing.Point(24, 18)
        Me.optExtension_0.Name = "optExtension_0"
        Me.optExtension_0.Size = New System.Drawing.Size(91, 16)
        Me.optExtension_0.TabIndex = 0
        Me.optExtension_0.TabStop = True
        Me.optExtension_0.Text = "ダクト延長なし"
        Me.optExtension_0.UseVisualStyleBackColor = True
        '
        'lblStatic_2
        '
        Me.lblStatic_2.AutoSize = True
        Me.lblStatic_2.Location = New System.Drawing.Point(153, 138)
        Me.lblStatic_2.Name = "lblStatic_2"
        Me.lblStatic_2.Size = New System.Drawing.Size(14, 12)
        Me.lblStatic_2.TabIndex = 9
        Me.lblStatic_2.Text = "m"
        '
        'txtDuctLen
        '
        Me.txtDuctLen.Location = New System.Drawing.Point(112, 134)
        Me.txtDuctLen.Name = "txtDuctLen"
        Me.txtDuctLen.Size = New System.Drawing.Size(33, 19)
        Me.txtDuctLen.TabIndex = 8
        '
        'lblStatic_1
        '
        Me.lblStatic_1.AutoSize = True
        Me.lblStatic_1.Location = New System.Drawing.Point(50, 138)
        Me.lblStatic_1.Name = "lblStatic_1"
        Me.lblStatic_1.Size = New System.Drawing.Size(56, 12)
        Me.lblStatic_1.TabIndex = 7
        Me.lblStatic_1.Text = "ダクト長さ："
        '
        'frmDuctExtension
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(356, 223)
        Me.Controls.Add(Me.lblStatic_2)
        Me.Controls.Add(Me.txtDuctLen)
        Me.Controls.Add(Me.lblStatic_1)
        Me.Controls.Add(Me.gpExtension)
        Me.Controls.Add(Me.lstSyurui)
        Me.Controls.Add(Me.cboSyu)
        Me.Controls.Add(Me.lblStatic_0)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDuctExtension"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ダクト延長設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gpExtension.ResumeLayout(False)
        Me.gpExtension.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lstSyurui As System.Windows.Forms.ListBox
    Friend WithEvents cboSyu As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatic_0 As System.Windows.Forms.Label
    Friend WithEvents gpExtension As System.Windows.Forms.GroupBox
    Friend WithEvents optExtension_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optExtension_0 As System.Windows.Forms.RadioButton
    Friend WithEvents lblStatic_2 As System.Windows.Forms.Label
    Friend WithEvents txtDuctLen As System.Windows.Forms.TextBox
    Friend WithEvents lblStatic_1 As System.Windows.Forms.Label

End Class
