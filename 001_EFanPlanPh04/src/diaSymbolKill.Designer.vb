<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaSymbolKill
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.gpDelFlg = New System.Windows.Forms.GroupBox()
        Me.lblStatic_0 = New System.Windows.Forms.Label()
        Me.gpSelect = New System.Windows.Forms.GroupBox()
        Me.chkKillSyu_4 = New System.Windows.Forms.CheckBox()
        Me.chkKillSyu_3 = New System.Windows.Forms.CheckBox()
        Me.chkKillSyu_2 = New System.Windows.Forms.CheckBox()
        Me.chkKillSyu_1 = New System.Windows.Forms.CheckBox()
        Me.chkKillSyu_0 = New System.Windows.Forms.CheckBox()
        Me.optDelFlg_1 = New System.Windows.Forms.RadioButton()
        Me.optDelFlg_0 = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblStatic = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gpDelFlg.SuspendLayout()
        Me.gpSelect.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(277, 362)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "はい"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "いいえ"
        '
        'gpDelFlg
        '
        Me.gpDelFlg.Controls.Add(Me.lblStatic_0)
        Me.gpDelFlg.Controls.Add(Me.gpSelect)
        Me.gpDelFlg.Controls.Add(Me.optDelFlg_1)
        Me.gpDelFlg.Controls.Add(Me.optDelFlg_0)
        Me.gpDelFlg.Location = New System.Drawing.Point(39, 141)
        Me.gpDelFlg.Name = "gpDelFlg"
        Me.gpDelFlg.Size = New System.Drawing.Size(364, 209)
        Me.gpDelFlg.TabIndex = 7
        Me.gpDelFlg.TabStop = False
        '
        'lblStatic_0
        '
        Me.lblStatic_0.AutoSize = True
        Me.lblStatic_0.Location = New System.Drawing.Point(6, 15)
        Me.lblStatic_0.Name = "lblStatic_0"
        Me.lblStatic_0.Size = New System.Drawing.Size(276, 12)
        Me.lblStatic_0.TabIndex = 3
        Me.lblStatic_0.Text = "＜申請用（客先用）プラン図のシンボルデータ保持設定＞"
        '
        'gpSelect
        '
        Me.gpSelect.Controls.Add(Me.chkKillSyu_4)
        Me.gpSelect.Controls.Add(Me.chkKillSyu_3)
        Me.gpSelect.Controls.Add(Me.chkKillSyu_2)
        Me.gpSelect.Controls.Add(Me.chkKillSyu_1)
        Me.gpSelect.Controls.Add(Me.chkKillSyu_0)
        Me.gpSelect.Enabled = False
        Me.gpSelect.Location = New System.Drawing.Point(28, 96)
        Me.gpSelect.Name = "gpSelect"
        Me.gpSelect.Size = New System.Drawing.Size(319, 94)
        Me.gpSelect.TabIndex = 2
        Me.gpSelect.TabStop = False
        '
        'chkKillSyu_4
        '
        Me.chkKillSyu_4.AutoSize = True
        Me.chkKillSyu_4.Location = New System.Drawing.Point(170, 62)
        Me.chkKillSyu_4.Name = "chkKillSyu_4"
        Me.chkKillSyu_4.Size = New System.Drawing.Size(72, 16)
        Me.chkKillSyu_4.TabIndex = 4
        Me.chkKillSyu_4.Text = "局所機器"
        Me.chkKillSyu_4.UseVisualStyleBackColor = True
        '
        'chkKillSyu_3
        '
        Me.chkKillSyu_3.AutoSize = True
        Me.chkKillSyu_3.Location = New System.Drawing.Point(21, 62)
        Me.chkKillSyu_3.Name = "chkKillSyu_3"
        Me.chkKillSyu_3.Size = New System.Drawing.Size(72, 16)
        Me.chkKillSyu_3.TabIndex = 3
        Me.chkKillSyu_3.Text = "常時機器"
        Me.chkKillSyu_3.UseVisualStyleBackColor = True
        '
        'chkKillSyu_2
        '
        Me.chkKillSyu_2.AutoSize = True
        Me.chkKillSyu_2.Location = New System.Drawing.Point(170, 40)
        Me.chkKillSyu_2.Name = "chkKillSyu_2"
        Me.chkKillSyu_2.Size = New System.Drawing.Size(146, 16)
        Me.chkKillSyu_2.TabIndex = 2
        Me.chkKillSyu_2.Text = "通気矢印、引出線・直線"
        Me.chkKillSyu_2.UseVisualStyleBackColor = True
        '
        'chkKillSyu_1
        '
        Me.chkKillSyu_1.AutoSize = True
        Me.chkKillSyu_1.Location = New System.Drawing.Point(21, 40)
        Me.chkKillSyu_1.Name = "chkKillSyu_1"
        Me.chkKillSyu_1.Size = New System.Drawing.Size(84, 16)
        Me.chkKillSyu_1.TabIndex = 1
        Me.chkKillSyu_1.Text = "換気対象外"
        Me.chkKillSyu_1.UseVisualStyleBackColor = True
        '
        'chkKillSyu_0
        '
        Me.chkKillSyu_0.AutoSize = True
        Me.chkKillSyu_0.Location = New System.Drawing.Point(21, 18)
        Me.chkKillSyu_0.Name = "chkKillSyu_0"
        Me.chkKillSyu_0.Size = New System.Drawing.Size(171, 16)
        Me.chkKillSyu_0.TabIndex = 0
        Me.chkKillSyu_0.Text = "コメント（コメント、吹出しラベル）"
        Me.chkKillSyu_0.UseVisualStyleBackColor = True
        '
        'optDelFlg_1
        '
        Me.optDelFlg_1.AutoSize = True
        Me.optDelFlg_1.Location = New System.Drawing.Point(15, 74)
        Me.optDelFlg_1.Name = "optDelFlg_1"
        Me.optDelFlg_1.Size = New System.Drawing.Size(159, 16)
        Me.optDelFlg_1.TabIndex = 1
        Me.optDelFlg_1.Text = "選択したシンボル以外を消す"
        Me.optDelFlg_1.UseVisualStyleBackColor = True
        '
        'optDelFlg_0
        '
        Me.optDelFlg_0.AutoSize = True
        Me.optDelFlg_0.Checked = True
        Me.optDelFlg_0.Location = New System.Drawing.Point(15, 44)
        Me.optDelFlg_0.Name = "optDelFlg_0"
        Me.optDelFlg_0.Size = New System.Drawing.Size(110, 16)
        Me.optDelFlg_0.TabIndex = 0
        Me.optDelFlg_0.TabStop = True
        Me.optDelFlg_0.Text = "全て消す" & Global.Microsoft.VisualBasic.ChrW(&H3000) & "（標準）"
        Me.optDelFlg_0.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(34, 53)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'lblStatic
        '
        Me.lblStatic.AutoSize = True
        Me.lblStatic.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatic.Location = New System.Drawing.Point(81, 53)
        Me.lblStatic.Name = "lblStatic"
        Me.lblStatic.Size = New System.Drawing.Size(322, 65)
        Me.lblStatic.TabIndex = 8
        Me.lblStatic.Text = "機器情報、図形ﾃﾞｰﾀ等が既にあります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & New String(Global.Microsoft.VisualBasic.ChrW(&H3000), 10) & "換気プランを変更しますか？" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(&H3000) & "※ 換" & _
            "気プランを変更すると 現在設定されている機器情報、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(&H3000) & Global.Microsoft.VisualBasic.ChrW(&H3000) & "図形ﾃﾞｰﾀ等が全てクリアされます。"
        '
        'diaSymbolKill
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(435, 400)
        Me.Controls.Add(Me.gpDelFlg)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblStatic)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaSymbolKill"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "換気プラン変更"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gpDelFlg.ResumeLayout(False)
        Me.gpDelFlg.PerformLayout()
        Me.gpSelect.ResumeLayout(False)
        Me.gpSelect.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents gpDelFlg As System.Windows.Forms.GroupBox
    Friend WithEvents optDelFlg_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optDelFlg_0 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblStatic As System.Windows.Forms.Label
    Friend WithEvents gpSelect As System.Windows.Forms.GroupBox
    Friend WithEvents lblStatic_0 As System.Windows.Forms.Label
    Friend WithEvents chkKillSyu_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKillSyu_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKillSyu_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKillSyu_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKillSyu_1 As System.Windows.Forms.CheckBox

End Class
