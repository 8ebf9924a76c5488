<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQhiDuct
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
        Me.lblStatic_1 = New System.Windows.Forms.Label()
        Me.lblBuzai_0 = New System.Windows.Forms.Label()
        Me.nudBuzai_0 = New System.Windows.Forms.NumericUpDown()
        Me.lblBuzai_1 = New System.Windows.Forms.Label()
        Me.nudBuzai_1 = New System.Windows.Forms.NumericUpDown()
        Me.lblBuzai_2 = New System.Windows.Forms.Label()
        Me.nudBuzai_2 = New System.Windows.Forms.NumericUpDown()
        Me.lblBuzai_3 = New System.Windows.Forms.Label()
        Me.nudBuzai_3 = New System.Windows.Forms.NumericUpDown()
        Me.lblBuzai_4 = New System.Windows.Forms.Label()
        Me.nudBuzai_4 = New System.Windows.Forms.NumericUpDown()
        Me.lblBuzai_5 = New System.Windows.Forms.Label()
        Me.nudBuzai_5 = New System.Windows.Forms.NumericUpDown()
        Me.lblBuzai_6 = New System.Windows.Forms.Label()
        Me.nudBuzai_6 = New System.Windows.Forms.NumericUpDown()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        CType(Me.nudBuzai_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBuzai_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBuzai_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBuzai_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBuzai_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBuzai_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBuzai_6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStatic_0
        '
        Me.lblStatic_0.AutoSize = True
        Me.lblStatic_0.Location = New System.Drawing.Point(13, 15)
        Me.lblStatic_0.Name = "lblStatic_0"
        Me.lblStatic_0.Size = New System.Drawing.Size(97, 12)
        Me.lblStatic_0.TabIndex = 17
        Me.lblStatic_0.Text = "【部材（品番・品名）】"
        '
        'lblStatic_1
        '
        Me.lblStatic_1.AutoSize = True
        Me.lblStatic_1.Location = New System.Drawing.Point(300, 15)
        Me.lblStatic_1.Name = "lblStatic_1"
        Me.lblStatic_1.Size = New System.Drawing.Size(53, 12)
        Me.lblStatic_1.TabIndex = 18
        Me.lblStatic_1.Text = "個数／台"
        '
        'lblBuzai_0
        '
        Me.lblBuzai_0.AutoSize = True
        Me.lblBuzai_0.Location = New System.Drawing.Point(24, 51)
        Me.lblBuzai_0.Name = "lblBuzai_0"
        Me.lblBuzai_0.Size = New System.Drawing.Size(0, 12)
        Me.lblBuzai_0.TabIndex = 10
        '
        'nudBuzai_0
        '
        Me.nudBuzai_0.Location = New System.Drawing.Point(300, 48)
        Me.nudBuzai_0.Name = "nudBuzai_0"
        Me.nudBuzai_0.Size = New System.Drawing.Size(50, 19)
        Me.nudBuzai_0.TabIndex = 0
        '
        'lblBuzai_1
        '
        Me.lblBuzai_1.AutoSize = True
        Me.lblBuzai_1.Location = New System.Drawing.Point(24, 79)
        Me.lblBuzai_1.Name = "lblBuzai_1"
        Me.lblBuzai_1.Size = New System.Drawing.Size(0, 12)
        Me.lblBuzai_1.TabIndex = 11
        '
        'nudBuzai_1
        '
        Me.nudBuzai_1.Location = New System.Drawing.Point(300, 76)
        Me.nudBuzai_1.Name = "nudBuzai_1"
        Me.nudBuzai_1.Size = New System.Drawing.Size(50, 19)
        Me.nudBuzai_1.TabIndex = 1
        '
        'lblBuzai_2
        '
        Me.lblBuzai_2.AutoSize = True
        Me.lblBuzai_2.Location = New System.Drawing.Point(24, 107)
        Me.lblBuzai_2.Name = "lblBuzai_2"
        Me.lblBuzai_2.Size = New System.Drawing.Size(0, 12)
        Me.lblBuzai_2.TabIndex = 12
        '
        'nudBuzai_2
        '
        Me.nudBuzai_2.Location = New System.Drawing.Point(300, 104)
        Me.nudBuzai_2.Name = "nudBuzai_2"
        Me.nudBuzai_2.Size = New System.Drawing.Size(50, 19)
        Me.nudBuzai_2.TabIndex = 2
        '
        'lblBuzai_3
        '
        Me.lblBuzai_3.AutoSize = True
        Me.lblBuzai_3.Location = New System.Drawing.Point(24, 135)
        Me.lblBuzai_3.Name = "lblBuzai_3"
        Me.lblBuzai_3.Size = New System.Drawing.Size(0, 12)
        Me.lblBuzai_3.TabIndex = 13
        '
        'nudBuzai_3
        '
        Me.nudBuzai_3.Location = New System.Drawing.Point(300, 132)
        Me.nudBuzai_3.Name = "nudBuzai_3"
        Me.nudBuzai_3.Size = New System.Drawing.Size(50, 19)
        Me.nudBuzai_3.TabIndex = 3
        '
        'lblBuzai_4
        '
        Me.lblBuzai_4.AutoSize = True
        Me.lblBuzai_4.Location = New System.Drawing.Point(24, 163)
        Me.lblBuzai_4.Name = "lblBuzai_4"
        Me.lblBuzai_4.Size = New System.Drawing.Size(0, 12)
        Me.lblBuzai_4.TabIndex = 14
        '
        'nudBuzai_4
        '
        Me.nudBuzai_4.Location = New System.Drawing.Point(300, 160)
        Me.nudBuzai_4.Name = "nudBuzai_4"
        Me.nudBuzai_4.Size = New System.Drawing.Size(50, 19)
        Me.nudBuzai_4.TabIndex = 4
        '
        'lblBuzai_5
        '
        Me.lblBuzai_5.AutoSize = True
        Me.lblBuzai_5.Location = New System.Drawing.Point(24, 191)
        Me.lblBuzai_5.Name = "lblBuzai_5"
        Me.lblBuzai_5.Size = New System.Drawing.Size(0, 12)
        Me.lblBuzai_5.TabIndex = 15
        '
        'nudBuzai_5
        '
        Me.nudBuzai_5.Location = New System.Drawing.Point(300, 188)
        Me.nudBuzai_5.Name = "nudBuzai_5"
        Me.nudBuzai_5.Size = New System.Drawing.Size(50, 19)
        Me.nudBuzai_5.TabIndex = 5
        '
        'lblBuzai_6
        '
        Me.lblBuzai_6.AutoSize = True
        Me.lblBuzai_6.Location = New System.Drawing.Point(24, 219)
        Me.lblBuzai_6.Name = "lblBuzai_6"
        Me.lblBuzai_6.Size = New System.Drawing.Size(0, 12)
        Me.lblBuzai_6.TabIndex = 16
        '
        'nudBuzai_6
        '
        Me.nudBuzai_6.Location = New System.Drawing.Point(300, 216)
        Me.nudBuzai_6.Name = "nudBuzai_6"
        Me.nudBuzai_6.Size = New System.Drawing.Size(50, 19)
        Me.nudBuzai_6.TabIndex = 6
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(196, 254)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 7
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(277, 254)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 8
        Me.Cancel_Button.Text = "キャンセル"
        '
        'frmQhiDuct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(370, 290)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.nudBuzai_0)
        Me.Controls.Add(Me.lblBuzai_0)
        Me.Controls.Add(Me.nudBuzai_1)
        Me.Controls.Add(Me.lblBuzai_1)
        Me.Controls.Add(Me.nudBuzai_2)
        Me.Controls.Add(Me.lblBuzai_2)
        Me.Controls.Add(Me.nudBuzai_3)
        Me.Controls.Add(Me.lblBuzai_3)
        Me.Controls.Add(Me.nudBuzai_4)
        Me.Controls.Add(Me.lblBuzai_4)
        Me.Controls.Add(Me.nudBuzai_5)
        Me.Controls.Add(Me.lblBuzai_5)
        Me.Controls.Add(Me.nudBuzai_6)
        Me.Controls.Add(Me.lblBuzai_6)
        Me.Controls.Add(Me.lblStatic_1)
        Me.Controls.Add(Me.lblStatic_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQhiDuct"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Q-hiﾌｧﾝ（天埋形）部材選定"
        CType(Me.nudBuzai_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBuzai_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBuzai_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBuzai_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBuzai_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBuzai_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBuzai_6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStatic_0 As System.Windows.Forms.Label
    Friend WithEvents lblStatic_1 As System.Windows.Forms.Label
    Friend WithEvents lblBuzai_0 As System.Windows.Forms.Label
    Friend WithEvents nudBuzai_0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBuzai_1 As System.Windows.Forms.Label
    Friend WithEvents nudBuzai_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBuzai_2 As System.Windows.Forms.Label
    Friend WithEvents nudBuzai_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBuzai_3 As System.Windows.Forms.Label
    Friend WithEvents nudBuzai_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBuzai_4 As System.Windows.Forms.Label
    Friend WithEvents nudBuzai_4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBuzai_5 As System.Windows.Forms.Label
    Friend WithEvents nudBuzai_5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBuzai_6 As System.Windows.Forms.Label
    Friend WithEvents nudBuzai_6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
