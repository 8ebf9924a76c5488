<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEULA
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEULA))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.panTytle = New System.Windows.Forms.Panel()
        Me.picHouse = New System.Windows.Forms.PictureBox()
        Me.lblEco = New System.Windows.Forms.Label()
        Me.lblTytle_0 = New System.Windows.Forms.Label()
        Me.txtInfo = New System.Windows.Forms.RichTextBox()
        Me.panControl = New System.Windows.Forms.Panel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.panMiddle = New System.Windows.Forms.Panel()
        Me.htmInfo = New System.Windows.Forms.WebBrowser()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.panTytle.SuspendLayout()
        CType(Me.picHouse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panControl.SuspendLayout()
        Me.panMiddle.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(47, 27)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(587, 28)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(61, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(112, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "同意します"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(412, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(113, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "同意しません"
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdOK.Location = New System.Drawing.Point(591, 30)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(72, 21)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "ＯＫ"
        '
        'panTytle
        '
        Me.panTytle.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.panTytle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panTytle.Controls.Add(Me.picHouse)
        Me.panTytle.Controls.Add(Me.lblEco)
        Me.panTytle.Controls.Add(Me.lblTytle_0)
        Me.panTytle.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTytle.Location = New System.Drawing.Point(0, 0)
        Me.panTytle.Name = "panTytle"
        Me.panTytle.Size = New System.Drawing.Size(675, 70)
        Me.panTytle.TabIndex = 10
        '
        'picHouse
        '
        Me.picHouse.Image = CType(resources.GetObject("picHouse.Image"), System.Drawing.Image)
        Me.picHouse.Location = New System.Drawing.Point(10, 0)
        Me.picHouse.Name = "picHouse"
        Me.picHouse.Size = New System.Drawing.Size(65, 65)
        Me.picHouse.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHouse.TabIndex = 2
        Me.picHouse.TabStop = False
        '
        'lblEco
        '
        Me.lblEco.AutoSize = True
        Me.lblEco.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEco.ForeColor = System.Drawing.Color.Black
        Me.lblEco.Location = New System.Drawing.Point(410, 45)
        Me.lblEco.Name = "lblEco"
        Me.lblEco.Size = New System.Drawing.Size(251, 16)
        Me.lblEco.TabIndex = 1
        Me.lblEco.Text = "サンプル商事"
        '
        'lblTytle_0
        '
        Me.lblTytle_0.AutoSize = True
        Me.lblTytle_0.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTytle_0.Location = New System.Drawing.Point(110, 14)
        Me.lblTytle_0.Name = "lblTytle_0"
        Me.lblTytle_0.Size = New System.Drawing.Size(352, 24)
        Me.lblTytle_0.TabIndex = 0
        Me.lblTytle_0.Text = "V-upⅢ いい換気プラン　Ver.6.00"
        Me.lblTytle_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtInfo
        '
        Me.txtInfo.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtInfo.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtInfo.Location = New System.Drawing.Point(24, 3)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.Size = New System.Drawing.Size(625, 341)
        Me.txtInfo.TabIndex = 1
        Me.txtInfo.Text = ""
        '
        'panControl
        '
        Me.panControl.Controls.Add(Me.ListView1)
        Me.panControl.Controls.Add(Me.cmdOK)
        Me.panControl.Controls.Add(Me.lblComment)
        Me.panControl.Controls.Add(Me.TableLayoutPanel1)
        Me.panControl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panControl.Location = New System.Drawing.Point(0, 418)
        Me.panControl.Name = "panControl"
        Me.panControl.Size = New System.Drawing.Size(675, 57)
        Me.panControl.TabIndex = 12
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(635, 4)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(27, 14)
        Me.ListView1.TabIndex = 3
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'lblComment
        '
        Me.lblComment.AutoSize = True
        Me.lblComment.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblComment.Location = New System.Drawing.Point(113, 4)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(484, 15)
        Me.lblComment.TabIndex = 1
        Me.lblComment.Text = "上記の使用許諾契約書を最後までお読みいただき、ボタンを押してください。"
        '
        'panMiddle
        '
        Me.panMiddle.Controls.Add(Me.htmInfo)
        Me.panMiddle.Controls.Add(Me.txtInfo)
        Me.panMiddle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMiddle.Location = New System.Drawing.Point(0, 70)
        Me.panMiddle.Name = "panMiddle"
        Me.panMiddle.Size = New System.Drawing.Size(675, 348)
        Me.panMiddle.TabIndex = 13
        '
        'htmInfo
        '
        Me.htmInfo.Location = New System.Drawing.Point(50, 20)
        Me.htmInfo.MinimumSize = New System.Drawing.Size(20, 20)
        Me.htmInfo.Name = "htmInfo"
        Me.htmInfo.Size = New System.Drawing.Size(611, 338)
        Me.htmInfo.TabIndex = 132
        Me.htmInfo.Visible = False
        '
        'frmEULA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(675, 475)
        Me.Controls.Add(Me.panMiddle)
        Me.Controls.Add(Me.panControl)
        Me.Controls.Add(Me.panTytle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEULA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "V-upⅢ いい換気プラン"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.panTytle.ResumeLayout(False)
        Me.panTytle.PerformLayout()
        CType(Me.picHouse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panControl.ResumeLayout(False)
        Me.panControl.PerformLayout()
        Me.panMiddle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents panTytle As System.Windows.Forms.Panel
    Friend WithEvents lblEco As System.Windows.Forms.Label
    Friend WithEvents lblTytle_0 As System.Windows.Forms.Label
    Friend WithEvents picHouse As System.Windows.Forms.PictureBox
    Friend WithEvents txtInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents panControl As System.Windows.Forms.Panel
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents lblComment As System.Windows.Forms.Label
    Friend WithEvents panMiddle As System.Windows.Forms.Panel
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents htmInfo As System.Windows.Forms.WebBrowser

End Class
