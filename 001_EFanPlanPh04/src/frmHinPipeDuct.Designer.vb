<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHinPipeDuct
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
        Me.lblKiki = New System.Windows.Forms.Label()
        Me.lblStatic_2 = New System.Windows.Forms.Label()
        Me.lblHinban = New System.Windows.Forms.Label()
        Me.lblStatic_3 = New System.Windows.Forms.Label()
        Me.lblFDHinban = New System.Windows.Forms.Label()
        Me.lblStatic_4 = New System.Windows.Forms.Label()
        Me.lblStatic_5 = New System.Windows.Forms.Label()
        Me.cboSyu = New System.Windows.Forms.ComboBox()
        Me.lstSyurui = New System.Windows.Forms.ListBox()
        Me.lblStatic_6 = New System.Windows.Forms.Label()
        Me.txtDlen = New System.Windows.Forms.TextBox()
        Me.lblStatic_7 = New System.Windows.Forms.Label()
        Me.txtDpos = New System.Windows.Forms.TextBox()
        Me.lblStatic_8 = New System.Windows.Forms.Label()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblStatic_0
        '
        Me.lblStatic_0.AutoSize = True
        Me.lblStatic_0.Location = New System.Drawing.Point(13, 15)
        Me.lblStatic_0.Name = "lblStatic_0"
        Me.lblStatic_0.Size = New System.Drawing.Size(73, 12)
        Me.lblStatic_0.TabIndex = 0
        Me.lblStatic_0.Text = "【機器情報】"
        '
        'lblStatic_1
        '
        Me.lblStatic_1.AutoSize = True
        Me.lblStatic_1.Location = New System.Drawing.Point(33, 41)
        Me.lblStatic_1.Name = "lblStatic_1"
        Me.lblStatic_1.Size = New System.Drawing.Size(66, 12)
        Me.lblStatic_1.TabIndex = 1
        Me.lblStatic_1.Text = "機器種類："
        '
        'lblKiki
        '
        Me.lblKiki.AutoSize = True
        Me.lblKiki.Location = New System.Drawing.Point(102, 41)
        Me.lblKiki.Name = "lblKiki"
        Me.lblKiki.Size = New System.Drawing.Size(0, 12)
        Me.lblKiki.TabIndex = 2
        '
        'lblStatic_2
        '
        Me.lblStatic_2.AutoSize = True
        Me.lblStatic_2.Location = New System.Drawing.Point(33, 63)
        Me.lblStatic_2.Name = "lblStatic_2"
        Me.lblStatic_2.Size = New System.Drawing.Size(66, 12)
        Me.lblStatic_2.TabIndex = 3
        Me.lblStatic_2.Text = "本体品番："
        '
        'lblHinban
        '
        Me.lblHinban.AutoSize = True
        Me.lblHinban.Location = New System.Drawing.Point(102, 63)
        Me.lblHinban.Name = "lblHinban"
        Me.lblHinban.Size = New System.Drawing.Size(0, 12)
        Me.lblHinban.TabIndex = 4
        '
        'lblStatic_3
        '
        Me.lblStatic_3.AutoSize = True
        Me.lblStatic_3.Location = New System.Drawing.Point(204, 63)
        Me.lblStatic_3.Name = "lblStatic_3"
        Me.lblStatic_3.Size = New System.Drawing.Size(69, 12)
        Me.lblStatic_3.TabIndex = 5
        Me.lblStatic_3.Text = "フード品番："
        '
        'lblFDHinban
        '
        Me.lblFDHinban.AutoSize = True
        Me.lblFDHinban.Location = New System.Drawing.Point(276, 63)
        Me.lblFDHinban.Name = "lblFDHinban"
        Me.lblFDHinban.Size = New System.Drawing.Size(0, 12)
        Me.lblFDHinban.TabIndex = 6
        '
        'lblStatic_4
        '
        Me.lblStatic_4.AutoSize = True
        Me.lblStatic_4.Location = New System.Drawing.Point(13, 95)
        Me.lblStatic_4.Name = "lblStatic_4"
        Me.lblStatic_4.Size = New System.Drawing.Size(189, 12)
        Me.lblStatic_4.TabIndex = 7
        Me.lblStatic_4.Text = "【本体 － 室外端末（フード）設定】"
        '
        'lblStatic_5
        '
        Me.lblStatic_5.AutoSize = True
        Me.lblStatic_5.Location = New System.Drawing.Point(33, 122)
        Me.lblStatic_5.Name = "lblStatic_5"
        Me.lblStatic_5.Size = New System.Drawing.Size(67, 12)
        Me.lblStatic_5.TabIndex = 8
        Me.lblStatic_5.Text = "ダクト種類："
        '
        'cboSyu
        '
        Me.cboSyu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSyu.FormattingEnabled = True
        Me.cboSyu.Location = New System.Drawing.Point(112, 119)
        Me.cboSyu.Name = "cboSyu"
        Me.cboSyu.Size = New System.Drawing.Size(220, 20)
        Me.cboSyu.TabIndex = 0
        '
        'lstSyurui
        '
        Me.lstSyurui.FormattingEnabled = True
        Me.lstSyurui.ItemHeight = 12
        Me.lstSyurui.Location = New System.Drawing.Point(340, 119)
        Me.lstSyurui.Name = "lstSyurui"
        Me.lstSyurui.Size = New System.Drawing.Size(21, 16)
        Me.lstSyurui.TabIndex = 9
        Me.lstSyurui.Visible = False
        '
        'lblStatic_6
        '
        Me.lblStatic_6.AutoSize = True
        Me.lblStatic_6.Location = New System.Drawing.Point(33, 151)
        Me.lblStatic_6.Name = "lblStatic_6"
        Me.lblStatic_6.Size = New System.Drawing.Size(77, 12)
        Me.lblStatic_6.TabIndex = 10
        Me.lblStatic_6.Text = "ﾀﾞｸﾄ長さ(m)："
        '
        'txtDlen
        '
        Me.txtDlen.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDlen.Location = New System.Drawing.Point(112, 148)
        Me.txtDlen.MaxLength = 7
        Me.txtDlen.Name = "txtDlen"
        Me.txtDlen.Size = New System.Drawing.Size(50, 19)
        Me.txtDlen.TabIndex = 1
        Me.txtDlen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStatic_7
        '
        Me.lblStatic_7.AutoSize = True
        Me.lblStatic_7.Location = New System.Drawing.Point(190, 151)
        Me.lblStatic_7.Name = "lblStatic_7"
        Me.lblStatic_7.Size = New System.Drawing.Size(48, 12)
        Me.lblStatic_7.TabIndex = 11
        Me.lblStatic_7.Text = "曲り数："
        '
        'txtDpos
        '
        Me.txtDpos.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDpos.Location = New System.Drawing.Point(244, 148)
        Me.txtDpos.MaxLength = 2
        Me.txtDpos.Name = "txtDpos"
        Me.txtDpos.Size = New System.Drawing.Size(41, 19)
        Me.txtDpos.TabIndex = 2
        Me.txtDpos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStatic_8
        '
        Me.lblStatic_8.AutoSize = True
        Me.lblStatic_8.Location = New System.Drawing.Point(33, 180)
        Me.lblStatic_8.Name = "lblStatic_8"
        Me.lblStatic_8.Size = New System.Drawing.Size(169, 12)
        Me.lblStatic_8.TabIndex = 12
        Me.lblStatic_8.Text = "※ﾀﾞｸﾄ材料は現地手配願います。"
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(176, 210)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(78, 25)
        Me.cmdApply.TabIndex = 3
        Me.cmdApply.Text = "適用(&A)"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(264, 210)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(78, 25)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "ｷｬﾝｾﾙ"
        '
        'frmHinPipeDuct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(360, 248)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.lblStatic_8)
        Me.Controls.Add(Me.txtDpos)
        Me.Controls.Add(Me.lblStatic_7)
        Me.Controls.Add(Me.txtDlen)
        Me.Controls.Add(Me.lblStatic_6)
        Me.Controls.Add(Me.lstSyurui)
        Me.Controls.Add(Me.cboSyu)
        Me.Controls.Add(Me.lblStatic_5)
        Me.Controls.Add(Me.lblStatic_4)
        Me.Controls.Add(Me.lblFDHinban)
        Me.Controls.Add(Me.lblStatic_3)
        Me.Controls.Add(Me.lblHinban)
        Me.Controls.Add(Me.lblStatic_2)
        Me.Controls.Add(Me.lblKiki)
        Me.Controls.Add(Me.lblStatic_1)
        Me.Controls.Add(Me.lblStatic_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHinPipeDuct"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ダクト計算（パイプダクト）"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStatic_0 As System.Windows.Forms.Label
    Friend WithEvents lblStatic_1 As System.Windows.Forms.Label
    Friend WithEvents lblKiki As System.Windows.Forms.Label
    Friend WithEvents lblStatic_2 As System.Windows.Forms.Label
    Friend WithEvents lblHinban As System.Windows.Forms.Label
    Friend WithEvents lblStatic_3 As System.Windows.Forms.Label
    Friend WithEvents lblFDHinban As System.Windows.Forms.Label
    Friend WithEvents lblStatic_4 As System.Windows.Forms.Label
    Friend WithEvents lblStatic_5 As System.Windows.Forms.Label
    Friend WithEvents cboSyu As System.Windows.Forms.ComboBox
    Friend WithEvents lstSyurui As System.Windows.Forms.ListBox
    Friend WithEvents lblStatic_6 As System.Windows.Forms.Label
    Friend WithEvents txtDlen As System.Windows.Forms.TextBox
    Friend WithEvents lblStatic_7 As System.Windows.Forms.Label
    Friend WithEvents txtDpos As System.Windows.Forms.TextBox
    Friend WithEvents lblStatic_8 As System.Windows.Forms.Label
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

End Class
