<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBukken
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBukken))
        Me.cmdData = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdKensaku = New System.Windows.Forms.Button()
        Me.chkItiran = New System.Windows.Forms.CheckBox()
        Me.txtKenName = New System.Windows.Forms.TextBox()
        Me.txtKanriNo = New System.Windows.Forms.TextBox()
        Me.lblStatic_1 = New System.Windows.Forms.Label()
        Me.lblStatic_0 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lblDataFolder = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.flexBukken = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.dgView = New System.Windows.Forms.DataGridView()
        Me.Frame1.SuspendLayout()
        CType(Me.flexBukken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdData
        '
        Me.cmdData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdData.Location = New System.Drawing.Point(455, 298)
        Me.cmdData.Name = "cmdData"
        Me.cmdData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdData.Size = New System.Drawing.Size(140, 25)
        Me.cmdData.TabIndex = 12
        Me.cmdData.Text = "件名ﾃﾞｰﾀ保存先変更"
        Me.cmdData.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdClear)
        Me.Frame1.Controls.Add(Me.cmdKensaku)
        Me.Frame1.Controls.Add(Me.chkItiran)
        Me.Frame1.Controls.Add(Me.txtKenName)
        Me.Frame1.Controls.Add(Me.txtKanriNo)
        Me.Frame1.Controls.Add(Me.lblStatic_1)
        Me.Frame1.Controls.Add(Me.lblStatic_0)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(119, 9)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(649, 89)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "【条件検索】"
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(539, 51)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(80, 25)
        Me.cmdClear.TabIndex = 11
        Me.cmdClear.Text = "条件クリア"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'cmdKensaku
        '
        Me.cmdKensaku.BackColor = System.Drawing.SystemColors.Control
        Me.cmdKensaku.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdKensaku.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdKensaku.Location = New System.Drawing.Point(451, 51)
        Me.cmdKensaku.Name = "cmdKensaku"
        Me.cmdKensaku.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdKensaku.Size = New System.Drawing.Size(80, 25)
        Me.cmdKensaku.TabIndex = 2
        Me.cmdKensaku.Text = "検索開始"
        Me.cmdKensaku.UseVisualStyleBackColor = False
        '
        'chkItiran
        '
        Me.chkItiran.AutoSize = True
        Me.chkItiran.BackColor = System.Drawing.SystemColors.Control
        Me.chkItiran.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkItiran.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkItiran.Location = New System.Drawing.Point(439, 18)
        Me.chkItiran.Name = "chkItiran"
        Me.chkItiran.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkItiran.Size = New System.Drawing.Size(179, 16)
        Me.chkItiran.TabIndex = 10
        Me.chkItiran.Text = "起動時に件名一覧を表示しない"
        Me.chkItiran.UseVisualStyleBackColor = False
        '
        'txtKenName
        '
        Me.txtKenName.AcceptsReturn = True
        Me.txtKenName.BackColor = System.Drawing.SystemColors.Window
        Me.txtKenName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKenName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKenName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtKenName.Location = New System.Drawing.Point(74, 54)
        Me.txtKenName.MaxLength = 0
        Me.txtKenName.Name = "txtKenName"
        Me.txtKenName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKenName.Size = New System.Drawing.Size(287, 19)
        Me.txtKenName.TabIndex = 1
        '
        'txtKanriNo
        '
        Me.txtKanriNo.AcceptsReturn = True
        Me.txtKanriNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtKanriNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKanriNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKanriNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKanriNo.Location = New System.Drawing.Point(74, 24)
        Me.txtKanriNo.MaxLength = 14
        Me.txtKanriNo.Name = "txtKanriNo"
        Me.txtKanriNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKanriNo.Size = New System.Drawing.Size(94, 19)
        Me.txtKanriNo.TabIndex = 0
        '
        'lblStatic_1
        '
        Me.lblStatic_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblStatic_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_1.Location = New System.Drawing.Point(20, 57)
        Me.lblStatic_1.Name = "lblStatic_1"
        Me.lblStatic_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_1.Size = New System.Drawing.Size(54, 17)
        Me.lblStatic_1.TabIndex = 9
        Me.lblStatic_1.Text = "件　　名："
        '
        'lblStatic_0
        '
        Me.lblStatic_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblStatic_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatic_0.Location = New System.Drawing.Point(20, 27)
        Me.lblStatic_0.Name = "lblStatic_0"
        Me.lblStatic_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_0.Size = New System.Drawing.Size(54, 17)
        Me.lblStatic_0.TabIndex = 8
        Me.lblStatic_0.Text = "管理No："
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(790, 298)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "ｷｬﾝｾﾙ"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(702, 298)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(81, 25)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'lblDataFolder
        '
        Me.lblDataFolder.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDataFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataFolder.Location = New System.Drawing.Point(455, 335)
        Me.lblDataFolder.Name = "lblDataFolder"
        Me.lblDataFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDataFolder.Size = New System.Drawing.Size(357, 34)
        Me.lblDataFolder.TabIndex = 13
        Me.lblDataFolder.Text = "件名ﾃﾞｰﾀ保存先："
        '
        'lblMode
        '
        Me.lblMode.BackColor = System.Drawing.Color.Red
        Me.lblMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMode.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.Black
        Me.lblMode.Location = New System.Drawing.Point(32, 304)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMode.Size = New System.Drawing.Size(89, 19)
        Me.lblMode.TabIndex = 6
        Me.lblMode.Text = "物件削除"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'flexBukken
        '
        Me.flexBukken.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexBukken.AllowEditing = False
        Me.flexBukken.ColumnInfo = resources.GetString("flexBukken.ColumnInfo")
        Me.flexBukken.Location = New System.Drawing.Point(4, 104)
        Me.flexBukken.Name = "flexBukken"
        Me.flexBukken.Rows.Count = 7
        Me.flexBukken.Rows.DefaultSize = 16
        Me.flexBukken.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.flexBukken.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.flexBukken.Size = New System.Drawing.Size(880, 177)
        Me.flexBukken.StyleInfo = resources.GetString("flexBukken.StyleInfo")
        Me.flexBukken.TabIndex = 14
        '
        'dgView
        '
        Me.dgView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgView.Location = New System.Drawing.Point(24, 331)
        Me.dgView.Name = "dgView"
        Me.dgView.RowTemplate.Height = 21
        Me.dgView.Size = New System.Drawing.Size(63, 18)
        Me.dgView.TabIndex = 15
        Me.dgView.Visible = False
        '
        'frmBukken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(892, 384)
        Me.Controls.Add(Me.dgView)
        Me.Controls.Add(Me.flexBukken)
        Me.Controls.Add(Me.cmdData)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblDataFolder)
        Me.Controls.Add(Me.lblMode)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBukken"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "物件一覧"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.flexBukken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdData As System.Windows.Forms.Button
    Public WithEvents cmdClear As System.Windows.Forms.Button
    Public WithEvents cmdKensaku As System.Windows.Forms.Button
    Public WithEvents chkItiran As System.Windows.Forms.CheckBox
    Public WithEvents txtKenName As System.Windows.Forms.TextBox
    Public WithEvents txtKanriNo As System.Windows.Forms.TextBox
    Public WithEvents lblStatic_1 As System.Windows.Forms.Label
    Public WithEvents lblStatic_0 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents lblDataFolder As System.Windows.Forms.Label
    Public WithEvents lblMode As System.Windows.Forms.Label
#End Region
    Friend WithEvents flexBukken As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
End Class
