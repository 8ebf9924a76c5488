<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAllRev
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
        Me.lblStatic_01 = New System.Windows.Forms.Label()
        Me.cboOrgHinban = New System.Windows.Forms.ComboBox()
        Me.lblStatic_02 = New System.Windows.Forms.Label()
        Me.cboNewHinban = New System.Windows.Forms.ComboBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblStatic_01
        '
        Me.lblStatic_01.AutoSize = True
        Me.lblStatic_01.Location = New System.Drawing.Point(12, 18)
        Me.lblStatic_01.Name = "lblStatic_01"
        Me.lblStatic_01.Size = New System.Drawing.Size(77, 12)
        Me.lblStatic_01.TabIndex = 0
        Me.lblStatic_01.Text = "変更前の品番："
        '
        'cboOrgHinban
        '
        Me.cboOrgHinban.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrgHinban.Location = New System.Drawing.Point(100, 15)
        Me.cboOrgHinban.Name = "cboOrgHinban"
        Me.cboOrgHinban.Size = New System.Drawing.Size(380, 20)
        Me.cboOrgHinban.TabIndex = 1
        '
        'lblStatic_02
        '
        Me.lblStatic_02.AutoSize = True
        Me.lblStatic_02.Location = New System.Drawing.Point(12, 52)
        Me.lblStatic_02.Name = "lblStatic_02"
        Me.lblStatic_02.Size = New System.Drawing.Size(77, 12)
        Me.lblStatic_02.TabIndex = 2
        Me.lblStatic_02.Text = "変更後の品番："
        '
        'cboNewHinban
        '
        Me.cboNewHinban.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNewHinban.Location = New System.Drawing.Point(100, 49)
        Me.cboNewHinban.Name = "cboNewHinban"
        Me.cboNewHinban.Size = New System.Drawing.Size(380, 20)
        Me.cboNewHinban.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(306, 86)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(84, 24)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(396, 86)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(84, 24)
        Me.Cancel_Button.TabIndex = 5
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'frmAllRev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(494, 122)
        Me.Controls.Add(Me.lblStatic_01)
        Me.Controls.Add(Me.cboOrgHinban)
        Me.Controls.Add(Me.lblStatic_02)
        Me.Controls.Add(Me.cboNewHinban)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAllRev"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "一括変更"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStatic_01 As System.Windows.Forms.Label
    Friend WithEvents cboOrgHinban As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatic_02 As System.Windows.Forms.Label
    Friend WithEvents cboNewHinban As System.Windows.Forms.ComboBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
