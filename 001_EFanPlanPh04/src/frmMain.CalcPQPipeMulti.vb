' Computes airflow results for one row of the selection grid by driving the duct calculation form,
' and applies a bulk switch setting to both grids. CalcPQPipeMulti reads the row's part number and
' looks up its grille count and size in tbl_Hontai. It sets up frmHinPQDuctMulti and the shared
' basPqPrint and basPqPrintSpline state, then copies the form's computed airflow back into the
' row. The switch combos only record the choice and prompt the user. cmdSWFlg_Click applies that
' choice by looking up each row's switch part in MstHinS0New and writing part number, name and
' quantity into flexSelect and flexOther. All lookups share the one command and reader in
' basFanPlanning, so each reader is closed before the next query.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Imports C1.Win.C1FlexGrid
Imports EFanPlanPh04.basFanPlanning.OtherTextMatrixIndex
Imports EFanPlanPh04.basFanPlanning.SelectTextMatrixIndex

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "フィールド変数定義"
    '自動選定処理中に処理不能を検知した場合にTrue

#End Region

#Region "プライベートメソッド"

#Region "グリッドの幅及び列のロケーション計算"
	Public Sub CalcPQPipeMulti(ByRef intRow As Short)
		Dim intCalcFlg As Short
		Dim intAreaNo As Short
		Dim intDaisu As Short
		Dim intGrilleCnt As Short
		Dim intKikiFlg As Short
		Dim intRoomID As Short
		Dim intRoomIDSub As Short
		Dim lngDuctSw As Integer
		Dim intIdx As Short
		Dim sngP1 As Single
		Dim sngQ As Single
		Dim sngQ1 As Single
		Dim strAlpha As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
		Dim strFDHinban As String = ""
		Dim strRoomName As String
		Dim strHinban As String = ""
		intIdx = 0
		Dim strMainPN As String
		Dim strRoomNameSub As String
		Dim strKyouyou As String

		intRoomID = basCommon.CIntSafty(flexSelect(intRow, gcintSelectIdx_RoomID))
		intRoomIDSub = basCommon.CIntSafty(flexSelect(intRow, gcintSelectIdx_RoomIDSub))
		lngDuctSw = basCommon.CLngSafty(flexSelect(intRow, gcintSelectIdx_DuctSw))

		' A nonzero EffectQ1 takes precedence, and EffectQ is used only when EffectQ1 is zero or
		' blank.
		If basCommon.CSngSafty(flexSelect(intRow, gcintSelectIdx_EffectQ1)) <> 0 Then
			sngQ = basCommon.CSngSafty(flexSelect(intRow, gcintSelectIdx_EffectQ1))
		Else
			sngQ = basCommon.CSngSafty(flexSelect(intRow, gcintSelectIdx_EffectQ))
		End If

		intDaisu = basCommon.CIntSafty(flexSelect(intRow, gcintSelectIdx_Daisu))
		' Gives airflow per unit; for example Q 300 with Daisu 3 becomes 100, while a Daisu of 0
		' or 1 leaves Q unchanged.
		If intDaisu > 1 Then sngQ = sngQ / intDaisu

		intKikiFlg = basCommon.CIntSafty(flexSelect(intRow, gcintSelectIdx_KikiFlg))

		strHinban = CStr(flexSelect(intRow, 23))
		strFDHinban = CStr(flexSelect(intRow, 26))
		strRoomName = CStr(flexSelect(intRow, 1))
		strRoomNameSub = CStr(flexSelect(intRow, 2))

		' A zero or blank area number defaults to 1, so area 2 gives "共用２" with a full-width
		' digit; a "個別" row in column 0 overrides this label.
		intAreaNo = 0
		intAreaNo = basCommon.CIntSafty(flexSelect(intRow, gcintSelectIdx_AreaNo))
		If intAreaNo = 0 Then intAreaNo = 1
		strKyouyou = "共用" & StrConv(CStr(intAreaNo), VbStrConv.Wide)
		If flexSelect(intRow, 0) = "個別" Then strKyouyou = "個別"

		' The tag and control reset are applied before the combos and labels below are filled and
		' before GetData is called.
		My.Forms.frmHinPQDuctMulti.Tag = "Initialize"
		My.Forms.frmHinPQDuctMulti.InitilizeControls()

		strMainPN = ""
		intGrilleCnt = 0
		strMainPN = basSetData.GetMainPN(strHinban)
		basPqPrint.mintPQDuctMode = 3

		' Apostrophes in the main part number are doubled so they cannot end the SQL literal. The
		' shared reader must be closed before the command runs another query.
		basFanPlanning.gcmdMst.CommandText = "select * from tbl_Hontai WHERE MainPN='" & Replace(strMainPN, "'", "''") & "' Order by MAinPN"
		basFanPlanning.gdbRDMst = basFanPlanning.gcmdMst.ExecuteReader()
		' RA columns are tried first; a null or zero RA1_SizeP switches to SA_Max and SA1_SizeP
		' and sets SelectRASA to 1. With no matching row the grille count stays 0, and mintRASizeP
		' and SelectRASA keep their previous values.
		If basFanPlanning.gdbRDMst.HasRows Then
			If basFanPlanning.gdbRDMst.Read() Then
				If Not IsDBNull(basFanPlanning.gdbRDMst("RA_Max")) Then intGrilleCnt = CShort(basFanPlanning.gdbRDMst("RA_Max"))
				If Not IsDBNull(basFanPlanning.gdbRDMst("RA1_SizeP")) Then basPqPrint.mintRASizeP = CShort(basFanPlanning.gdbRDMst("RA1_SizeP")) Else basPqPrint.mintRASizeP = 0
				basPqPrintSpline.SelectRASA = 0
				If basPqPrint.mintRASizeP = 0 Then
					If Not IsDBNull(basFanPlanning.gdbRDMst("SA_Max")) Then intGrilleCnt = CShort(basFanPlanning.gdbRDMst("SA_Max"))
					If Not IsDBNull(basFanPlanning.gdbRDMst("SA1_SizeP")) Then basPqPrint.mintRASizeP = CShort(basFanPlanning.gdbRDMst("SA1_SizeP"))
					basPqPrintSpline.SelectRASA = 1
				End If
			End If
		End If
		basFanPlanning.gdbRDMst.Close()

		basPqPrint.mintGrilleCnt = intGrilleCnt
		intIdx = 0
		' Both combos are filled with index 0 and the same size. The second combo is filled only
		' for a count of 2, and a count of 1 hides column 5 of the duct grid.
		basPqPrint.Gril_Set(My.Forms.frmHinPQDuctMulti.cboGril_0, basPqPrint.mintRASizeP, intIdx)
		My.Forms.frmHinPQDuctMulti.cboGril_0.Text = "FY-GLP04"
		If basPqPrint.mintGrilleCnt = 2 Then
			basPqPrint.Gril_Set(My.Forms.frmHinPQDuctMulti.cboGril_1, basPqPrint.mintRASizeP, intIdx)
			My.Forms.frmHinPQDuctMulti.cboGril_1.Text = "FY-GLP04"
		End If
		If basPqPrint.mintGrilleCnt = 1 Then My.Forms.frmHinPQDuctMulti.flexDuctCalc.Cols(5).WidthDisplay = 0

		flexSelect.Row = intRow
		My.Forms.frmHinPQDuctMulti.lblHinban.Text = strHinban
		My.Forms.frmHinPQDuctMulti.lblFDHinban.Text = strFDHinban
		My.Forms.frmHinPQDuctMulti.GetData()
		My.Forms.frmHinPQDuctMulti.flexDuctCalc.Row = 34

		' Unless SelectRASA is -1, the form's Q1 is scaled back up by the unit count. For example,
		' Q1 1.25 with Daisu 2 is written as "2.50" to column 16 for RA or 18 for SA, and always
		' to column 17. CSng throws if the label text is not numeric. The form is disposed only on
		' this branch.
		If Not (intCalcFlg = 1 Or basPqPrintSpline.SelectRASA = -1) Then
			sngQ1 = CSng(My.Forms.frmHinPQDuctMulti.lblQ1.Text)
			sngP1 = CSng(My.Forms.frmHinPQDuctMulti.lblP1.Text)
			If basPqPrintSpline.SelectRASA = 0 Then
				flexSelect(intRow, 16) = VB.Format(sngQ1 * intDaisu, "0.00")
			Else
				flexSelect(intRow, 18) = VB.Format(sngQ1 * intDaisu, "0.00")
			End If
			flexSelect(intRow, 17) = VB.Format(sngQ1 * intDaisu, "0.00")
			My.Forms.frmHinPQDuctMulti.Dispose()
			Application.DoEvents()
		End If
	End Sub
#End Region

#End Region

#Region "イベント"

#Region "画面サイズ制御"
	Private Sub frmMain_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
		' Stores the FormWindowState value (0 normal, 1 minimized, 2 maximized) as a Short in
		' shared state.
		gintWindowState = CType(WindowState, Short)
	End Sub
#End Region

#Region "ボタン・OPTION"
	Private Sub cmdSWFlg_Click(sender As Object, e As EventArgs) Handles cmdSWFlg.Click
		Dim intLoop As Short
		Dim intRow As Short
		Dim intSelCol As Short
		Dim intOtherCol As Short
		Dim intSelRow As Short
		Dim intOtherRow As Short
		Dim strHinban As String
		Dim strSWHinban As String
		Dim astrGyousyu() As String
		Dim strMsg As String
		Dim strMainPN As String
		Dim strSWType As String
		Dim strSelHinmei As String
		Dim strOtherHinmei As String

		ReDim astrGyousyu(-1)
		intRow = 0

		' The confirmation is skipped while mintAutoSwFlg is 1. Answering No restores focus and
		' leaves flags and grids untouched.
		If mintAutoSwFlg <> 1 Then
			strMsg = "スイッチの設定を一括変更します。"
			strMsg &= vbCrLf & "　よろしいですか？"
			If MsgBox(strMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "スイッチ一括設定") = MsgBoxResult.No Then
				If flexSelect.Visible Then flexSelect.Focus()
				If flexOther.Visible Then flexOther.Focus()
				Exit Sub
			End If
		End If

		' Combo indexes are copied into both flag sets and the target flags. An index of -1 from
		' an empty selection matches none of the Select Case branches below, so quantities stay as
		' they were.
		basKikiBaseSet.KikiBaseFlgNew(0).SWFlg = CShort(cboSW.SelectedIndex)
		basKikiBaseSet.KikiBaseFlgNew(1).SWFlg = CShort(cboSW.SelectedIndex)
		basKikiBaseSet.mTarKikiBaseFlg.SWFlg = CShort(cboSW.SelectedIndex)
		basKikiBaseSet.KikiBaseFlgNew(0).SwType = CShort(cboSWC.SelectedIndex)
		basKikiBaseSet.KikiBaseFlgNew(1).SwType = CShort(cboSWC.SelectedIndex)
		basKikiBaseSet.mTarKikiBaseFlg.SWFlg = CShort(cboSW.SelectedIndex)
		basKikiBaseSet.mTarKikiBaseFlg.SwType = CShort(cboSWC.SelectedIndex)

		intSelRow = 0
		intSelCol = 0
		intOtherRow = 0
		intOtherCol = 0
		strHinban = ""
		strSWType = ""
		strMainPN = ""
		strSWHinban = ""

		' Cursor positions are saved here and restored once both grids have been rewritten.
		intSelRow = CShort(flexSelect.Row)
		intSelCol = CShort(flexSelect.Col)
		' Data rows start at 3. SwType 1 takes SWCHinban and any other value takes SWHinban. A
		' missing master row or an empty part number leaves columns 29 and 30 as they were rather
		' than clearing them.
		For intLoop = 3 To flexSelect.Rows.Count - 1
			strHinban = Trim(CStr(flexSelect(intLoop, 23)))
			strMainPN = basSetData.GetMainPN(strHinban)
			basFanPlanning.gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN ='" & Replace(strMainPN, "'", "''") & "'"
			basFanPlanning.gdbRDMst = basFanPlanning.gcmdMst.ExecuteReader()
			If Not basFanPlanning.gdbRDMst.HasRows Then
				strSWType = ""
				strSWHinban = ""
			ElseIf basFanPlanning.gdbRDMst.Read() Then
				strSWType = basFanPlanning.gdbRDMst("SWType").ToString()
				strSWHinban = ""
				If basKikiBaseSet.KikiBaseFlgNew(0).SwType = 1 Then
					strSWHinban = basFanPlanning.gdbRDMst("SWCHinban").ToString()
				Else
					strSWHinban = basFanPlanning.gdbRDMst("SWHinban").ToString()
				End If
			End If
			basFanPlanning.gdbRDMst.Close()
			If strSWHinban <> "" Then
				strSelHinmei = basSetData.SetHinmei(strSWHinban)
				flexSelect(intLoop, 30) = strSWHinban
				flexSelect(intLoop, 29) = strSelHinmei
			End If
		Next

		intOtherRow = CShort(flexOther.Row)
		intOtherCol = CShort(flexOther.Col)
		' Same lookup for flexOther from row 1, using part column 6 and the SwType of flag set 1,
		' and writing to columns 13 and 12.
		For intLoop = 1 To flexOther.Rows.Count - 1
			strHinban = Trim(CStr(flexOther(intLoop, 6)))
			strMainPN = basSetData.GetMainPN(strHinban)
			basFanPlanning.gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN ='" & Replace(strMainPN, "'", "''") & "'"
			basFanPlanning.gdbRDMst = basFanPlanning.gcmdMst.ExecuteReader()
			If Not basFanPlanning.gdbRDMst.HasRows Then
				strSWType = ""
				strSWHinban = ""
			ElseIf basFanPlanning.gdbRDMst.Read() Then
				strSWType = basFanPlanning.gdbRDMst("SWType").ToString()
				strSWHinban = ""
				If basKikiBaseSet.KikiBaseFlgNew(1).SwType = 1 Then
					strSWHinban = basFanPlanning.gdbRDMst("SWCHinban").ToString()
				Else
					strSWHinban = basFanPlanning.gdbRDMst("SWHinban").ToString()
				End If
			End If
			basFanPlanning.gdbRDMst.Close()
			If strSWHinban <> "" Then
				strOtherHinmei = basSetData.SetHinmei(strSWHinban)
				flexOther(intLoop, 13) = strSWHinban
				flexOther(intLoop, 12) = strOtherHinmei
			End If
		Next

		' Only rows holding a switch part are changed. SWFlg 1 or 3 sets this grid's quantity
		' (column 31) to 0 and column 57 to 1; 0 or 2 copies the unit count and clears column 57.
		For intLoop = 3 To flexSelect.Rows.Count - 1
			If Trim(CStr(flexSelect(intLoop, 30))) <> "" Then
				Select Case basKikiBaseSet.KikiBaseFlgNew(0).SWFlg
					Case 1, 3
						flexSelect(intLoop, 31) = 0
						flexSelect(intLoop, 57) = 1
					Case 0, 2
						flexSelect(intLoop, 31) = basCommon.CIntSafty(flexSelect(intLoop, gcintSelectIdx_Daisu))
						flexSelect(intLoop, 57) = 0
				End Select
			End If
		Next

		For intLoop = 1 To flexOther.Rows.Count - 1
			If Trim(CStr(flexOther(intLoop, 13))) <> "" Then
				' This loop also reads SWFlg from flag set 0, and set 1 holds the same value. Here
				' 1 or 2 zeroes the quantity, so SWFlg 2 keeps switches on flexSelect rows and
				' removes them from flexOther rows.
				Select Case basKikiBaseSet.KikiBaseFlgNew(0).SWFlg
					Case 1, 2
						flexOther(intLoop, 14) = 0
						flexOther(intLoop, 35) = 1
					Case 0, 3
						flexOther(intLoop, 14) = basCommon.CIntSafty(flexOther(intLoop, gcintOtherIdx_Daisu))
						flexOther(intLoop, 35) = 0
				End Select
			End If
		Next

		flexSelect.Row = intSelRow
		flexSelect.Col = intSelCol
		flexOther.Row = intOtherRow
		flexOther.Col = intOtherCol

		' When both grids are visible, flexOther ends up with focus because its Focus call runs
		' last.
		If flexSelect.Visible Then flexSelect.Focus()
		If flexOther.Visible Then flexOther.Focus()
	End Sub

	Private Sub optSWFlg_0_CheckedChanged(sender As Object, e As EventArgs)
		Dim intRow As Short
		Dim astrGyousyu() As String
		Dim strMsg As String

		ReDim astrGyousyu(-1)
		intRow = 0

		' Nothing happens while Me.Tag is non-empty or automatic switch setting is in progress.
		If Me.Tag <> "" Then Exit Sub
		If mintSwFlg = 1 Then Exit Sub 'オートスイッチ設定中の場合抜ける

		' Tag is compared late-bound with 0 under Option Strict Off. After the prompt the Tag is
		' set to 0, so repeat changes stay silent until the Tag is changed to another value.
		If cmdSWFlg.Tag <> intRow Then
			strMsg = "スイッチの設定を一括変更するには「反映」ボタンを押してください。"
			MsgBox(strMsg, MsgBoxStyle.Information, "スイッチ一括設定")
			cmdSWFlg.Tag = intRow
			cmdSWFlg.Focus()
		End If
	End Sub

	Private Sub optSWFlg_0_LostFocus(sender As Object, e As EventArgs)
	End Sub
#End Region

#Region "COMBO"
	Private Sub cboSW_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboSW.SelectionChangeCommitted, cboSWC.SelectionChangeCommitted
        ' The late-bound name lets one handler serve both cboSW and cboSWC.
        Dim strName As String = sender.name
		Dim intRow As Short
		Dim strMsg As String
		Dim astrGyousyu() As String

		ReDim astrGyousyu(-1)

		intRow = 0
		If Me.Tag <> "" Then Exit Sub
        If mintSwFlg = 1 Then Exit Sub 'オートスイッチ設定中の場合抜ける

        ' Each combo's Tag holds the last index the user was told about, so the prompt appears
        ' only when the index differs. Nothing is applied to the grids until cmdSWFlg_Click runs.
        If strName = "cboSW" Then
			'Cbo_ItemID = 0 に変更がある場合にデフォルト設定を更新
            If cboSW.Tag <> cboSW.SelectedIndex Then
                strMsg = "スイッチの設定を一括変更するには「反映」ボタンを押してください。"
                MsgBox(strMsg, MsgBoxStyle.Information, "スイッチ一括設定")
                cboSW.Tag = cboSW.SelectedIndex
                cmdSWFlg.Focus()
            End If
        Else
            'Cbo_ItemID = 1 に変更がある場合にデフォルト設定を更新
            If cboSWC.Tag <> cboSWC.SelectedIndex Then
                strMsg = "スイッチの設定を一括変更するには「反映」ボタンを押してください。"
                MsgBox(strMsg, MsgBoxStyle.Information, "スイッチ一括設定")
                cboSWC.Tag = cboSWC.SelectedIndex
                cmdSWFlg.Focus()
            End If
        End If

	End Sub
#End Region

#End Region

End Class
