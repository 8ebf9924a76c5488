Partial Class frmDuctMitu
	Inherits System.Windows.Forms.Form
	
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart2()
        Me.lstS30_0 = New System.Windows.Forms.ListBox
        Me.lstS18_0 = New System.Windows.Forms.ListBox
        Me.lstS18_1 = New System.Windows.Forms.ListBox
        Me.lstS18_2 = New System.Windows.Forms.ListBox
        Me.lstS18_3 = New System.Windows.Forms.ListBox
        Me.lstS18_4 = New System.Windows.Forms.ListBox
        Me.lstS18_5 = New System.Windows.Forms.ListBox
        Me.lstS18_6 = New System.Windows.Forms.ListBox
        Me.lstS16_6 = New System.Windows.Forms.ListBox
        Me.lstS16_4 = New System.Windows.Forms.ListBox
        Me.lstS16_5 = New System.Windows.Forms.ListBox
        Me.lstS16_7 = New System.Windows.Forms.ListBox
        Me.lstS16_3 = New System.Windows.Forms.ListBox
        Me.lstS17_7 = New System.Windows.Forms.ListBox
        Me.lstS16_ID_1 = New System.Windows.Forms.ListBox
        Me.lstS16_ID_2 = New System.Windows.Forms.ListBox
        Me.lstS16_ID_3 = New System.Windows.Forms.ListBox
        Me.lstS16_ID_4 = New System.Windows.Forms.ListBox
        Me.lstS16_ID_5 = New System.Windows.Forms.ListBox
        Me.lstS16_ID_6 = New System.Windows.Forms.ListBox
        Me.lstS16_ID_7 = New System.Windows.Forms.ListBox
        Me.lstS17_ID_3 = New System.Windows.Forms.ListBox
        Me.lstS17_ID_4 = New System.Windows.Forms.ListBox
        Me.lstS17_ID_5 = New System.Windows.Forms.ListBox
        Me.lstS17_ID_6 = New System.Windows.Forms.ListBox
        Me.lstS17_ID_7 = New System.Windows.Forms.ListBox
        Me.lstS17_ID_2 = New System.Windows.Forms.ListBox
        Me.lstS17_ID_0 = New System.Windows.Forms.ListBox
        Me.lstS17_ID_1 = New System.Windows.Forms.ListBox
        Me.lstS16_ID_0 = New System.Windows.Forms.ListBox
        Me.flexHontaiOut = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Pan_N2 = New System.Windows.Forms.Panel
        Me.lstN31_5 = New System.Windows.Forms.ListBox
        Me.lstN36_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN36_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN36_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN36_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN36_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN36_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN36_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN36_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN36_0 = New System.Windows.Forms.ListBox
        Me.lstN36_1 = New System.Windows.Forms.ListBox
        Me.lstN36_2 = New System.Windows.Forms.ListBox
        Me.lstN36_3 = New System.Windows.Forms.ListBox
        Me.lstN36_4 = New System.Windows.Forms.ListBox
        Me.lstN36_5 = New System.Windows.Forms.ListBox
        Me.lstN36_6 = New System.Windows.Forms.ListBox
        Me.lstN36_7 = New System.Windows.Forms.ListBox
        Me.lstN37_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN37_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN37_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN37_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN37_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN37_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN37_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN37_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN37_0 = New System.Windows.Forms.ListBox
        Me.lstN37_1 = New System.Windows.Forms.ListBox
        Me.lstN37_2 = New System.Windows.Forms.ListBox
        Me.lstN37_3 = New System.Windows.Forms.ListBox
        Me.lstN37_4 = New System.Windows.Forms.ListBox
        Me.lstN37_5 = New System.Windows.Forms.ListBox
        Me.lstN37_6 = New System.Windows.Forms.ListBox
        Me.lstN37_7 = New System.Windows.Forms.ListBox
        Me.lstN38_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN38_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN38_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN38_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN38_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN38_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN38_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN38_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN38_0 = New System.Windows.Forms.ListBox
        Me.lstN38_1 = New System.Windows.Forms.ListBox
        Me.lstN38_2 = New System.Windows.Forms.ListBox
        Me.lstN38_3 = New System.Windows.Forms.ListBox
        Me.lstN38_4 = New System.Windows.Forms.ListBox
        Me.lstN38_5 = New System.Windows.Forms.ListBox
        Me.lstN38_6 = New System.Windows.Forms.ListBox
        Me.lstN38_7 = New System.Windows.Forms.ListBox
        Me.lstN39_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN39_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN39_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN39_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN39_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN39_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN39_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN39_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN39_0 = New System.Windows.Forms.ListBox
        Me.lstN39_1 = New System.Windows.Forms.ListBox
        Me.lstN39_2 = New System.Windows.Forms.ListBox
        Me.lstN39_3 = New System.Windows.Forms.ListBox
        Me.lstN39_4 = New System.Windows.Forms.ListBox
        Me.lstN40_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN40_0 = New System.Windows.Forms.ListBox
        Me.lstN39_5 = New System.Windows.Forms.ListBox
        Me.lstN39_6 = New System.Windows.Forms.ListBox
        Me.lstN39_7 = New System.Windows.Forms.ListBox
        Me.lstN40_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN40_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN40_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN40_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN40_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN40_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN40_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN40_1 = New System.Windows.Forms.ListBox
        Me.lstN40_2 = New System.Windows.Forms.ListBox
        Me.lstN40_3 = New System.Windows.Forms.ListBox
        Me.lstN40_4 = New System.Windows.Forms.ListBox
        Me.lstN40_5 = New System.Windows.Forms.ListBox
        Me.lstN40_6 = New System.Windows.Forms.ListBox
        Me.lstN40_7 = New System.Windows.Forms.ListBox
        Me.lstN41_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN41_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN41_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN41_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN41_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN41_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN41_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN41_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN41_0 = New System.Windows.Forms.ListBox
        Me.lstN41_1 = New System.Windows.Forms.ListBox
        Me.lstN41_2 = New System.Windows.Forms.ListBox
        Me.lstN41_3 = New System.Windows.Forms.ListBox
        Me.lstN41_4 = New System.Windows.Forms.ListBox
        Me.lstN41_5 = New System.Windows.Forms.ListBox
        Me.lstN41_6 = New System.Windows.Forms.ListBox
        Me.lstN41_7 = New System.Windows.Forms.ListBox
        Me.lstN42_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN42_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN42_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN42_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN42_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN42_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN42_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN42_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN42_0 = New System.Windows.Forms.ListBox
        Me.lstN42_1 = New System.Windows.Forms.ListBox
        Me.lstN42_2 = New System.Windows.Forms.ListBox
        Me.lstN42_3 = New System.Windows.Forms.ListBox
        Me.lstN42_4 = New System.Windows.Forms.ListBox
        Me.lstN42_5 = New System.Windows.Forms.ListBox
        Me.lstN42_6 = New System.Windows.Forms.ListBox
        Me.lstN42_7 = New System.Windows.Forms.ListBox
        Me.lstN47_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN47_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN47_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN47_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN47_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN47_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN47_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN47_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN47_0 = New System.Windows.Forms.ListBox
        Me.lstN47_1 = New System.Windows.Forms.ListBox
        Me.lstN47_2 = New System.Windows.Forms.ListBox
        Me.lstN47_3 = New System.Windows.Forms.ListBox
        Me.lstN47_4 = New System.Windows.Forms.ListBox
        Me.lstN47_5 = New System.Windows.Forms.ListBox
        Me.lstN47_6 = New System.Windows.Forms.ListBox
        Me.lstN47_7 = New System.Windows.Forms.ListBox
        Me.lstN48_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN48_7 = New System.Windows.Forms.ListBox
        Me.lstN48_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN49_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN48_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN48_6 = New System.Windows.Forms.ListBox
        Me.lstN48_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN49_7 = New System.Windows.Forms.ListBox
        Me.lstN48_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN48_5 = New System.Windows.Forms.ListBox
        Me.lstN48_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN48_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN49_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN48_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN48_4 = New System.Windows.Forms.ListBox
        Me.lstN48_3 = New System.Windows.Forms.ListBox
        Me.lstN48_2 = New System.Windows.Forms.ListBox
        Me.lstN49_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN48_1 = New System.Windows.Forms.ListBox
        Me.lstN49_5 = New System.Windows.Forms.ListBox
        Me.lstN48_0 = New System.Windows.Forms.ListBox
        Me.lstN49_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN49_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN49_4 = New System.Windows.Forms.ListBox
        Me.lstN49_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN49_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN49_3 = New System.Windows.Forms.ListBox
        Me.lstN49_2 = New System.Windows.Forms.ListBox
        Me.lstN31_0 = New System.Windows.Forms.ListBox
        Me.lstN49_1 = New System.Windows.Forms.ListBox
        Me.lstN49_0 = New System.Windows.Forms.ListBox
        Me.lstN31_1 = New System.Windows.Forms.ListBox
        Me.lstN31_2 = New System.Windows.Forms.ListBox
        Me.lstN31_3 = New System.Windows.Forms.ListBox
        Me.lstN31_4 = New System.Windows.Forms.ListBox
        Me.lstN31_7 = New System.Windows.Forms.ListBox
        Me.lstN31_6 = New System.Windows.Forms.ListBox
        Me.lstN33_0 = New System.Windows.Forms.ListBox
        Me.lstN33_1 = New System.Windows.Forms.ListBox
        Me.lstN33_2 = New System.Windows.Forms.ListBox
        Me.lstN33_3 = New System.Windows.Forms.ListBox
        Me.lstN32_0 = New System.Windows.Forms.ListBox
        Me.lstN32_1 = New System.Windows.Forms.ListBox
        Me.lstN32_2 = New System.Windows.Forms.ListBox
        Me.lstN32_3 = New System.Windows.Forms.ListBox
        Me.lstN33_4 = New System.Windows.Forms.ListBox
        Me.lstN33_5 = New System.Windows.Forms.ListBox
        Me.lstN33_6 = New System.Windows.Forms.ListBox
        Me.lstN33_7 = New System.Windows.Forms.ListBox
        Me.lstN32_5 = New System.Windows.Forms.ListBox
        Me.lstN32_4 = New System.Windows.Forms.ListBox
        Me.lstN32_6 = New System.Windows.Forms.ListBox
        Me.lstN32_7 = New System.Windows.Forms.ListBox
        Me.lstN31_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN31_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN31_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN31_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN31_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN31_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN32_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN32_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN32_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN32_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN32_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN32_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN32_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN31_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN35_3 = New System.Windows.Forms.ListBox
        Me.lstN35_4 = New System.Windows.Forms.ListBox
        Me.lstN35_5 = New System.Windows.Forms.ListBox
        Me.lstN35_6 = New System.Windows.Forms.ListBox
        Me.lstN35_7 = New System.Windows.Forms.ListBox
        Me.lstN34_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN34_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN34_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN34_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN34_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN33_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN35_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN35_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN35_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN35_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN35_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN35_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN35_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN49_6 = New System.Windows.Forms.ListBox
        Me.lstN49_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN31_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN32_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN33_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN33_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN33_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN33_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN33_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN33_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN33_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN34_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN34_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN34_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN34_0 = New System.Windows.Forms.ListBox
        Me.lstN34_1 = New System.Windows.Forms.ListBox
        Me.lstN34_2 = New System.Windows.Forms.ListBox
        Me.lstN34_3 = New System.Windows.Forms.ListBox
        Me.lstN34_4 = New System.Windows.Forms.ListBox
        Me.lstN34_5 = New System.Windows.Forms.ListBox
        Me.lstN34_6 = New System.Windows.Forms.ListBox
        Me.lstN34_7 = New System.Windows.Forms.ListBox
        Me.lstN35_0 = New System.Windows.Forms.ListBox
        Me.lstN35_1 = New System.Windows.Forms.ListBox
        Me.lstN35_2 = New System.Windows.Forms.ListBox
        Me.lstN35_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN43_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN43_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN43_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN43_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN43_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN43_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN43_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN43_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN43_0 = New System.Windows.Forms.ListBox
        Me.lstN43_1 = New System.Windows.Forms.ListBox
        Me.lstN43_2 = New System.Windows.Forms.ListBox
        Me.lstN43_3 = New System.Windows.Forms.ListBox
        Me.lstN43_4 = New System.Windows.Forms.ListBox
        Me.lstN43_5 = New System.Windows.Forms.ListBox
        Me.lstN43_6 = New System.Windows.Forms.ListBox
        Me.lstN43_7 = New System.Windows.Forms.ListBox
        Me.lstN50_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN50_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN50_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN50_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN50_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN50_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN50_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN50_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN50_0 = New System.Windows.Forms.ListBox
        Me.lstN50_1 = New System.Windows.Forms.ListBox
        Me.lstN50_2 = New System.Windows.Forms.ListBox
        Me.lstN50_3 = New System.Windows.Forms.ListBox
        Me.lstN50_4 = New System.Windows.Forms.ListBox
        Me.lstN50_5 = New System.Windows.Forms.ListBox
        Me.lstN50_6 = New System.Windows.Forms.ListBox
        Me.lstN50_7 = New System.Windows.Forms.ListBox
        Me.lstN44_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN44_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN44_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN44_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN44_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN44_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN44_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN44_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN44_0 = New System.Windows.Forms.ListBox
        Me.lstN44_1 = New System.Windows.Forms.ListBox
        Me.lstN44_2 = New System.Windows.Forms.ListBox
        Me.lstN44_3 = New System.Windows.Forms.ListBox
        Me.lstN44_4 = New System.Windows.Forms.ListBox
        Me.lstN44_5 = New System.Windows.Forms.ListBox
        Me.lstN44_6 = New System.Windows.Forms.ListBox
        Me.lstN44_7 = New System.Windows.Forms.ListBox
        Me.lstN45_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN45_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN45_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN45_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN45_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN45_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN45_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN45_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN45_0 = New System.Windows.Forms.ListBox
        Me.lstN45_1 = New System.Windows.Forms.ListBox
        Me.lstN45_2 = New System.Windows.Forms.ListBox
        Me.lstN45_3 = New System.Windows.Forms.ListBox
        Me.lstN45_4 = New System.Windows.Forms.ListBox
        Me.lstN45_5 = New System.Windows.Forms.ListBox
        Me.lstN45_6 = New System.Windows.Forms.ListBox
        Me.lstN45_7 = New System.Windows.Forms.ListBox
        Me.lstN46_ID_0 = New System.Windows.Forms.ListBox
        Me.lstN46_ID_1 = New System.Windows.Forms.ListBox
        Me.lstN46_ID_2 = New System.Windows.Forms.ListBox
        Me.lstN46_ID_3 = New System.Windows.Forms.ListBox
        Me.lstN46_ID_4 = New System.Windows.Forms.ListBox
        Me.lstN46_ID_5 = New System.Windows.Forms.ListBox
        Me.lstN46_ID_6 = New System.Windows.Forms.ListBox
        Me.lstN46_ID_7 = New System.Windows.Forms.ListBox
        Me.lstN46_0 = New System.Windows.Forms.ListBox
        Me.lstN46_1 = New System.Windows.Forms.ListBox
        Me.lstN46_2 = New System.Windows.Forms.ListBox
        Me.lstN46_3 = New System.Windows.Forms.ListBox
        Me.lstN46_4 = New System.Windows.Forms.ListBox
        Me.lstN46_5 = New System.Windows.Forms.ListBox
        Me.lstN46_6 = New System.Windows.Forms.ListBox
        Me.lstN46_7 = New System.Windows.Forms.ListBox
        CType(Me.flexDuctList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexWork, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexNeedLen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.flexBuzaiOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flexConnWork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Pan_N0.SuspendLayout()
        Me.Pan_S0.SuspendLayout()
        CType(Me.flexNS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_N1.SuspendLayout()
        Me.pan_S1.SuspendLayout()
        CType(Me.flexHontaiOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_N2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstX0
        '
        Me.lstX0.BackColor = System.Drawing.SystemColors.Window
        Me.lstX0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstX0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstX0.ItemHeight = 12
        Me.lstX0.Location = New System.Drawing.Point(377, 360)
        Me.lstX0.Name = "lstX0"
        Me.lstX0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstX0.Size = New System.Drawing.Size(41, 40)
        Me.lstX0.TabIndex = 26
        Me.lstX0.Visible = False
        '
        'lstS1_3
        '
        Me.lstS1_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS1_3.ItemHeight = 12
        Me.lstS1_3.Location = New System.Drawing.Point(3, 183)
        Me.lstS1_3.Name = "lstS1_3"
        Me.lstS1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS1_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS1_3.TabIndex = 25
        Me.lstS1_3.Visible = False
        '
        'lstS1_2
        '
        Me.lstS1_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS1_2.ItemHeight = 12
        Me.lstS1_2.Location = New System.Drawing.Point(3, 170)
        Me.lstS1_2.Name = "lstS1_2"
        Me.lstS1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS1_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS1_2.TabIndex = 24
        Me.lstS1_2.Visible = False
        '
        'lstS1_1
        '
        Me.lstS1_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS1_1.ItemHeight = 12
        Me.lstS1_1.Location = New System.Drawing.Point(2, 155)
        Me.lstS1_1.Name = "lstS1_1"
        Me.lstS1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS1_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS1_1.TabIndex = 23
        Me.lstS1_1.Visible = False
        '
        'lstS1_0
        '
        Me.lstS1_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS1_0.ItemHeight = 12
        Me.lstS1_0.Location = New System.Drawing.Point(4, 140)
        Me.lstS1_0.Name = "lstS1_0"
        Me.lstS1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS1_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS1_0.TabIndex = 22
        Me.lstS1_0.Visible = False
        '
        'lstS0_3
        '
        Me.lstS0_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS0_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS0_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS0_3.ItemHeight = 12
        Me.lstS0_3.Location = New System.Drawing.Point(3, 51)
        Me.lstS0_3.Name = "lstS0_3"
        Me.lstS0_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS0_3.Size = New System.Drawing.Size(50, 16)
        Me.lstS0_3.TabIndex = 21
        Me.lstS0_3.Visible = False
        '
        'lstS0_2
        '
        Me.lstS0_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS0_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS0_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS0_2.ItemHeight = 12
        Me.lstS0_2.Location = New System.Drawing.Point(3, 38)
        Me.lstS0_2.Name = "lstS0_2"
        Me.lstS0_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS0_2.Size = New System.Drawing.Size(50, 16)
        Me.lstS0_2.TabIndex = 20
        Me.lstS0_2.Visible = False
        '
        'lstS0_1
        '
        Me.lstS0_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS0_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS0_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS0_1.ItemHeight = 12
        Me.lstS0_1.Location = New System.Drawing.Point(4, 23)
        Me.lstS0_1.Name = "lstS0_1"
        Me.lstS0_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS0_1.Size = New System.Drawing.Size(50, 16)
        Me.lstS0_1.TabIndex = 19
        Me.lstS0_1.Visible = False
        '
        'lstS0_0
        '
        Me.lstS0_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS0_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS0_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS0_0.ItemHeight = 12
        Me.lstS0_0.Location = New System.Drawing.Point(4, 8)
        Me.lstS0_0.Name = "lstS0_0"
        Me.lstS0_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS0_0.Size = New System.Drawing.Size(50, 16)
        Me.lstS0_0.TabIndex = 18
        Me.lstS0_0.Visible = False
        '
        'lstN1_3
        '
        Me.lstN1_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN1_3.ItemHeight = 12
        Me.lstN1_3.Location = New System.Drawing.Point(3, 185)
        Me.lstN1_3.Name = "lstN1_3"
        Me.lstN1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN1_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN1_3.TabIndex = 17
        Me.lstN1_3.Visible = False
        '
        'lstN1_2
        '
        Me.lstN1_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN1_2.ItemHeight = 12
        Me.lstN1_2.Location = New System.Drawing.Point(3, 171)
        Me.lstN1_2.Name = "lstN1_2"
        Me.lstN1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN1_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN1_2.TabIndex = 16
        Me.lstN1_2.Visible = False
        '
        'lstN1_1
        '
        Me.lstN1_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN1_1.ItemHeight = 12
        Me.lstN1_1.Location = New System.Drawing.Point(3, 158)
        Me.lstN1_1.Name = "lstN1_1"
        Me.lstN1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN1_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN1_1.TabIndex = 15
        Me.lstN1_1.Visible = False
        '
        'lstN1_0
        '
        Me.lstN1_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN1_0.ItemHeight = 12
        Me.lstN1_0.Location = New System.Drawing.Point(3, 142)
        Me.lstN1_0.Name = "lstN1_0"
        Me.lstN1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN1_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN1_0.TabIndex = 14
        Me.lstN1_0.Visible = False
        '
        'lstN0_3
        '
        Me.lstN0_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN0_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN0_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN0_3.ItemHeight = 12
        Me.lstN0_3.Location = New System.Drawing.Point(3, 54)
        Me.lstN0_3.Name = "lstN0_3"
        Me.lstN0_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN0_3.Size = New System.Drawing.Size(50, 16)
        Me.lstN0_3.TabIndex = 13
        Me.lstN0_3.Visible = False
        '
        'lstN0_2
        '
        Me.lstN0_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN0_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN0_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN0_2.ItemHeight = 12
        Me.lstN0_2.Location = New System.Drawing.Point(3, 38)
        Me.lstN0_2.Name = "lstN0_2"
        Me.lstN0_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN0_2.Size = New System.Drawing.Size(50, 16)
        Me.lstN0_2.TabIndex = 12
        Me.lstN0_2.Visible = False
        '
        'lstN0_1
        '
        Me.lstN0_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN0_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN0_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN0_1.ItemHeight = 12
        Me.lstN0_1.Location = New System.Drawing.Point(3, 23)
        Me.lstN0_1.Name = "lstN0_1"
        Me.lstN0_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN0_1.Size = New System.Drawing.Size(50, 16)
        Me.lstN0_1.TabIndex = 11
        Me.lstN0_1.Visible = False
        '
        'lstN0_0
        '
        Me.lstN0_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN0_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN0_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN0_0.ItemHeight = 12
        Me.lstN0_0.Location = New System.Drawing.Point(3, 8)
        Me.lstN0_0.Name = "lstN0_0"
        Me.lstN0_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN0_0.Size = New System.Drawing.Size(50, 16)
        Me.lstN0_0.TabIndex = 10
        Me.lstN0_0.Visible = False
        '
        'cmdCopy_1
        '
        Me.cmdCopy_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCopy_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopy_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy_1.Location = New System.Drawing.Point(220, 531)
        Me.cmdCopy_1.Name = "cmdCopy_1"
        Me.cmdCopy_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopy_1.Size = New System.Drawing.Size(107, 25)
        Me.cmdCopy_1.TabIndex = 9
        Me.cmdCopy_1.Text = "前回設定値を適用"
        Me.cmdCopy_1.UseVisualStyleBackColor = False
        '
        'cmdCopy_0
        '
        Me.cmdCopy_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCopy_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopy_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy_0.Location = New System.Drawing.Point(107, 531)
        Me.cmdCopy_0.Name = "cmdCopy_0"
        Me.cmdCopy_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopy_0.Size = New System.Drawing.Size(107, 25)
        Me.cmdCopy_0.TabIndex = 8
        Me.cmdCopy_0.Text = "自動計算値を適用"
        Me.cmdCopy_0.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(715, 435)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(33, 33)
        Me.Command1.TabIndex = 6
        Me.Command1.Text = "Command1"
        Me.Command1.UseVisualStyleBackColor = False
        Me.Command1.Visible = False
        '
        'cmdCansel
        '
        Me.cmdCansel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdCansel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCansel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCansel.Location = New System.Drawing.Point(657, 531)
        Me.cmdCansel.Name = "cmdCansel"
        Me.cmdCansel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCansel.Size = New System.Drawing.Size(65, 25)
        Me.cmdCansel.TabIndex = 2
        Me.cmdCansel.Text = "ｷｬﾝｾﾙ"
        Me.cmdCansel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(569, 531)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(65, 25)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'lblStatic_1
        '
        Me.lblStatic_1.AutoSize = True
        Me.lblStatic_1.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_1.ForeColor = System.Drawing.Color.Blue
        Me.lblStatic_1.Location = New System.Drawing.Point(328, 248)
        Me.lblStatic_1.Name = "lblStatic_1"
        Me.lblStatic_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_1.Size = New System.Drawing.Size(253, 12)
        Me.lblStatic_1.TabIndex = 7
        Me.lblStatic_1.Text = "【自動計算値】　　【前回設定値】　　【修正入力値】"
        '
        'lblStatic_0
        '
        Me.lblStatic_0.AutoSize = True
        Me.lblStatic_0.BackColor = System.Drawing.Color.Transparent
        Me.lblStatic_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatic_0.ForeColor = System.Drawing.Color.Blue
        Me.lblStatic_0.Location = New System.Drawing.Point(148, 7)
        Me.lblStatic_0.Name = "lblStatic_0"
        Me.lblStatic_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatic_0.Size = New System.Drawing.Size(423, 12)
        Me.lblStatic_0.TabIndex = 4
        Me.lblStatic_0.Text = "【必要ダクト長さ】　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　【設定ダクト長さ】"
        '
        'flexDuctList
        '
        Me.flexDuctList.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexDuctList.AllowEditing = False
        Me.flexDuctList.ColumnInfo = "8,1,0,0,0,80,Columns:"
        Me.flexDuctList.Location = New System.Drawing.Point(8, 268)
        Me.flexDuctList.Name = "flexDuctList"
        Me.flexDuctList.Rows.Count = 3
        Me.flexDuctList.Rows.DefaultSize = 16
        Me.flexDuctList.Size = New System.Drawing.Size(591, 257)
        Me.flexDuctList.TabIndex = 336
        '
        'flexWork
        '
        Me.flexWork.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexWork.AllowEditing = False
        Me.flexWork.ColumnInfo = "10,1,0,0,0,80,Columns:"
        Me.flexWork.Location = New System.Drawing.Point(8, 56)
        Me.flexWork.Name = "flexWork"
        Me.flexWork.Rows.Count = 2
        Me.flexWork.Rows.DefaultSize = 16
        Me.flexWork.Size = New System.Drawing.Size(462, 184)
        Me.flexWork.TabIndex = 338
        Me.flexWork.Visible = False
        '
        'flexNeedLen
        '
        Me.flexNeedLen.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flexNeedLen.AllowEditing = False
        Me.flexNeedLen.ColumnInfo = "12,1,0,0,0,80,Columns:"
        Me.flexNeedLen.Location = New System.Drawing.Point(8, 25)
        Me.flexNeedLen.Name = "flexNeedLen"
        Me.flexNeedLen.Rows.Count = 11
        Me.flexNeedLen.Rows.DefaultSize = 16
        Me.flexNeedLen.Size = New System.Drawing.Size(591, 220)
        Me.flexNeedLen.TabIndex = 339
        '
        'lblDummy
        '
        Me.lblDummy.AutoSize = True
        Me.lblDummy.Location = New System.Drawing.Point(587, -3)
        Me.lblDummy.Name = "lblDummy"
        Me.lblDummy.Size = New System.Drawing.Size(13, 12)
        Me.lblDummy.TabIndex = 340
        Me.lblDummy.Text = "A"
        Me.lblDummy.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblThinban)
        Me.Panel1.Controls.Add(Me.optFYVB_2)
        Me.Panel1.Controls.Add(Me.optFYVB_1)
        Me.Panel1.Controls.Add(Me.optFYVB_0)
        Me.Panel1.Location = New System.Drawing.Point(609, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(116, 83)
        Me.Panel1.TabIndex = 3
        '
        'lblThinban
        '
        Me.lblThinban.AutoSize = True
        Me.lblThinban.ForeColor = System.Drawing.Color.Blue
        Me.lblThinban.Location = New System.Drawing.Point(7, 18)
        Me.lblThinban.Name = "lblThinban"
        Me.lblThinban.Size = New System.Drawing.Size(17, 36)
        Me.lblThinban.TabIndex = 4
        Me.lblThinban.Text = "品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "番"
        '
        'optFYVB_2
        '
        Me.optFYVB_2.AutoSize = True
        Me.optFYVB_2.Location = New System.Drawing.Point(30, 54)
        Me.optFYVB_2.Name = "optFYVB_2"
        Me.optFYVB_2.Size = New System.Drawing.Size(42, 16)
        Me.optFYVB_2.TabIndex = 3
        Me.optFYVB_2.TabStop = True
        Me.optFYVB_2.Text = "なし"
        Me.optFYVB_2.UseVisualStyleBackColor = True
        '
        'optFYVB_1
        '
        Me.optFYVB_1.AutoSize = True
        Me.optFYVB_1.Location = New System.Drawing.Point(30, 32)
        Me.optFYVB_1.Name = "optFYVB_1"
        Me.optFYVB_1.Size = New System.Drawing.Size(63, 16)
        Me.optFYVB_1.TabIndex = 2
        Me.optFYVB_1.TabStop = True
        Me.optFYVB_1.Text = "VB品番"
        Me.optFYVB_1.UseVisualStyleBackColor = True
        '
        'optFYVB_0
        '
        Me.optFYVB_0.AutoSize = True
        Me.optFYVB_0.Location = New System.Drawing.Point(30, 10)
        Me.optFYVB_0.Name = "optFYVB_0"
        Me.optFYVB_0.Size = New System.Drawing.Size(61, 16)
        Me.optFYVB_0.TabIndex = 1
        Me.optFYVB_0.TabStop = True
        Me.optFYVB_0.Text = "FY品番"
        Me.optFYVB_0.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblTzaisitu)
        Me.Panel2.Controls.Add(Me.chkHood)
        Me.Panel2.Controls.Add(Me.optZai_2)
        Me.Panel2.Controls.Add(Me.optZai_1)
        Me.Panel2.Controls.Add(Me.optZai_0)
        Me.Panel2.Location = New System.Drawing.Point(609, 115)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(116, 108)
        Me.Panel2.TabIndex = 4
        '
        'lblTzaisitu
        '
        Me.lblTzaisitu.AutoSize = True
        Me.lblTzaisitu.ForeColor = System.Drawing.Color.Blue
        Me.lblTzaisitu.Location = New System.Drawing.Point(7, 15)
        Me.lblTzaisitu.Name = "lblTzaisitu"
        Me.lblTzaisitu.Size = New System.Drawing.Size(17, 36)
        Me.lblTzaisitu.TabIndex = 5
        Me.lblTzaisitu.Text = "材" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "質"
        '
        'chkHood
        '
        Me.chkHood.AutoSize = True
        Me.chkHood.Location = New System.Drawing.Point(13, 73)
        Me.chkHood.Name = "chkHood"
        Me.chkHood.Size = New System.Drawing.Size(84, 28)
        Me.chkHood.TabIndex = 4
        Me.chkHood.Text = "屋外ﾌｰﾄﾞ用" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "材質を連動"
        Me.chkHood.UseVisualStyleBackColor = True
        '
        'optZai_2
        '
        Me.optZai_2.AutoSize = True
        Me.optZai_2.Location = New System.Drawing.Point(30, 47)
        Me.optZai_2.Name = "optZai_2"
        Me.optZai_2.Size = New System.Drawing.Size(47, 16)
        Me.optZai_2.TabIndex = 3
        Me.optZai_2.TabStop = True
        Me.optZai_2.Text = "鋼板"
        Me.optZai_2.UseVisualStyleBackColor = True
        '
        'optZai_1
        '
        Me.optZai_1.AutoSize = True
        Me.optZai_1.Location = New System.Drawing.Point(30, 25)
        Me.optZai_1.Name = "optZai_1"
        Me.optZai_1.Size = New System.Drawing.Size(47, 16)
        Me.optZai_1.TabIndex = 2
        Me.optZai_1.TabStop = True
        Me.optZai_1.Text = "樹脂"
        Me.optZai_1.UseVisualStyleBackColor = True
        '
        'optZai_0
        '
        Me.optZai_0.AutoSize = True
        Me.optZai_0.Location = New System.Drawing.Point(30, 3)
        Me.optZai_0.Name = "optZai_0"
        Me.optZai_0.Size = New System.Drawing.Size(47, 16)
        Me.optZai_0.TabIndex = 1
        Me.optZai_0.TabStop = True
        Me.optZai_0.Text = "自動"
        Me.optZai_0.UseVisualStyleBackColor = True
        '
        'lstN3_ID_0
        '
        Me.lstN3_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN3_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN3_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN3_ID_0.ItemHeight = 12
        Me.lstN3_ID_0.Location = New System.Drawing.Point(18, 394)
        Me.lstN3_ID_0.Name = "lstN3_ID_0"
        Me.lstN3_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN3_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN3_ID_0.TabIndex = 378
        Me.lstN3_ID_0.Visible = False
        '
        'lstN0_ID_0
        '
        Me.lstN0_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN0_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN0_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN0_ID_0.ItemHeight = 12
        Me.lstN0_ID_0.Location = New System.Drawing.Point(18, 10)
        Me.lstN0_ID_0.Name = "lstN0_ID_0"
        Me.lstN0_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN0_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN0_ID_0.TabIndex = 341
        Me.lstN0_ID_0.Visible = False
        '
        'lstN0_ID_1
        '
        Me.lstN0_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN0_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN0_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN0_ID_1.ItemHeight = 12
        Me.lstN0_ID_1.Location = New System.Drawing.Point(18, 23)
        Me.lstN0_ID_1.Name = "lstN0_ID_1"
        Me.lstN0_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN0_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN0_ID_1.TabIndex = 342
        Me.lstN0_ID_1.Visible = False
        '
        'lstN0_ID_2
        '
        Me.lstN0_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN0_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN0_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN0_ID_2.ItemHeight = 12
        Me.lstN0_ID_2.Location = New System.Drawing.Point(18, 41)
        Me.lstN0_ID_2.Name = "lstN0_ID_2"
        Me.lstN0_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN0_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN0_ID_2.TabIndex = 343
        Me.lstN0_ID_2.Visible = False
        '
        'lstN0_ID_3
        '
        Me.lstN0_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN0_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN0_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN0_ID_3.ItemHeight = 12
        Me.lstN0_ID_3.Location = New System.Drawing.Point(18, 56)
        Me.lstN0_ID_3.Name = "lstN0_ID_3"
        Me.lstN0_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN0_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN0_ID_3.TabIndex = 344
        Me.lstN0_ID_3.Visible = False
        '
        'lstN1_ID_0
        '
        Me.lstN1_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstN1_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN1_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN1_ID_0.ItemHeight = 12
        Me.lstN1_ID_0.Location = New System.Drawing.Point(18, 142)
        Me.lstN1_ID_0.Name = "lstN1_ID_0"
        Me.lstN1_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN1_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstN1_ID_0.TabIndex = 345
        Me.lstN1_ID_0.Visible = False
        '
        'lstN1_ID_1
        '
        Me.lstN1_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstN1_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN1_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN1_ID_1.ItemHeight = 12
        Me.lstN1_ID_1.Location = New System.Drawing.Point(18, 159)
        Me.lstN1_ID_1.Name = "lstN1_ID_1"
        Me.lstN1_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN1_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstN1_ID_1.TabIndex = 346
        Me.lstN1_ID_1.Visible = False
        '
        'lstN1_ID_2
        '
        Me.lstN1_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstN1_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN1_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN1_ID_2.ItemHeight = 12
        Me.lstN1_ID_2.Location = New System.Drawing.Point(18, 173)
        Me.lstN1_ID_2.Name = "lstN1_ID_2"
        Me.lstN1_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN1_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstN1_ID_2.TabIndex = 347
        Me.lstN1_ID_2.Visible = False
        '
        'lstN1_ID_3
        '
        Me.lstN1_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstN1_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstN1_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstN1_ID_3.ItemHeight = 12
        Me.lstN1_ID_3.Location = New System.Drawing.Point(18, 187)
        Me.lstN1_ID_3.Name = "lstN1_ID_3"
        Me.lstN1_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstN1_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstN1_ID_3.TabIndex = 348
        Me.lstN1_ID_3.Visible = False
        '
        'lstS0_ID_0
        '
        Me.lstS0_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS0_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS0_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS0_ID_0.ItemHeight = 12
        Me.lstS0_ID_0.Location = New System.Drawing.Point(25, 8)
        Me.lstS0_ID_0.Name = "lstS0_ID_0"
        Me.lstS0_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS0_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS0_ID_0.TabIndex = 349
        Me.lstS0_ID_0.Visible = False
        '
        'lstS0_ID_1
        '
        Me.lstS0_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS0_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS0_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS0_ID_1.ItemHeight = 12
        Me.lstS0_ID_1.Location = New System.Drawing.Point(25, 25)
        Me.lstS0_ID_1.Name = "lstS0_ID_1"
        Me.lstS0_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS0_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS0_ID_1.TabIndex = 350
        Me.lstS0_ID_1.Visible = False
        '
        'lstS0_ID_2
        '
        Me.lstS0_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS0_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS0_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS0_ID_2.ItemHeight = 12
        Me.lstS0_ID_2.Location = New System.Drawing.Point(25, 38)
        Me.lstS0_ID_2.Name = "lstS0_ID_2"
        Me.lstS0_ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS0_ID_2.Size = New System.Drawing.Size(65, 16)
        Me.lstS0_ID_2.TabIndex = 351
        Me.lstS0_ID_2.Visible = False
        '
        'lstS0_ID_3
        '
        Me.lstS0_ID_3.BackColor = System.Drawing.SystemColors.Window
        Me.lstS0_ID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS0_ID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS0_ID_3.ItemHeight = 12
        Me.lstS0_ID_3.Location = New System.Drawing.Point(25, 51)
        Me.lstS0_ID_3.Name = "lstS0_ID_3"
        Me.lstS0_ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS0_ID_3.Size = New System.Drawing.Size(65, 16)
        Me.lstS0_ID_3.TabIndex = 352
        Me.lstS0_ID_3.Visible = False
        '
        'lstS1_ID_0
        '
        Me.lstS1_ID_0.BackColor = System.Drawing.SystemColors.Window
        Me.lstS1_ID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS1_ID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS1_ID_0.ItemHeight = 12
        Me.lstS1_ID_0.Location = New System.Drawing.Point(32, 140)
        Me.lstS1_ID_0.Name = "lstS1_ID_0"
        Me.lstS1_ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS1_ID_0.Size = New System.Drawing.Size(65, 16)
        Me.lstS1_ID_0.TabIndex = 353
        Me.lstS1_ID_0.Visible = False
        '
        'lstS1_ID_1
        '
        Me.lstS1_ID_1.BackColor = System.Drawing.SystemColors.Window
        Me.lstS1_ID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS1_ID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS1_ID_1.ItemHeight = 12
        Me.lstS1_ID_1.Location = New System.Drawing.Point(32, 155)
        Me.lstS1_ID_1.Name = "lstS1_ID_1"
        Me.lstS1_ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstS1_ID_1.Size = New System.Drawing.Size(65, 16)
        Me.lstS1_ID_1.TabIndex = 354
        Me.lstS1_ID_1.Visible = False
        '
        'lstS1_ID_2
        '
        Me.lstS1_ID_2.BackColor = System.Drawing.SystemColors.Window
        Me.lstS1_ID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstS1_ID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstS1_ID_2.ItemHeight = 12
        Me.lstS1_ID_2.Location = New System.Drawing.Point(30, 166)
        Me.lstS1_ID_2.Name = "lstS1_ID_2"
    End Sub
End Class
