' Fills ComboBox and ListBox controls from master tables, looks up codes, names and ring plates,
' and opens the two Access databases used for the duct-type list. Most lookups share the global
' command gcmdMst and reader gdbRDMst, so each call sets CommandText, rebinds positional ?
' parameters and closes the reader before the next lookup reuses them. setDuctSyurui builds its
' lists through SetCodeFigureforCombo and SetCodeFigureforList. It then prunes both controls in
' step against tblHinDuctList, read from the PES or SP database, which OpenAutoPESDB or
' OpenAutoSPDB must already have opened. SetFloorID_80 separately rewrites floor IDs and names in
' tblBuzaiD and tblHinbanK through gcmd and gcnDatabase.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Module basFigure

	'PES図面
	Public Const gcstrMstHinAutoPES As String = "MstHinAutoPES.mdb"
	''' <summary>
	''' Holds the full connection string once the PES file exists and the connection is opened. It
	''' is reset to empty when the file is missing, or when opening fails with any message other
	''' than the one matched below.
	''' </summary>
	Public gcnMstHinAutoPESCnStr As String
	''' <summary>
	''' Opened only when its State is Closed, so repeated calls to OpenAutoPESDB leave an open
	''' connection alone.
	''' </summary>
	Public gcnMstHinAutoPESDatabase As New OleDbConnection
	''' <summary>
	''' Shared by setDuctSyurui, which points its Connection at the PES or SP connection before each
	''' query.
	''' </summary>
	Public gcmdMstHinAuto As New OleDbCommand
	Public gdbRDMstHinAuto As OleDbDataReader

	'SP図面
	Public Const gcstrMstHinAutoSP As String = "MstHinAutoSP.mdb"
	''' <summary>
	''' Follows the same rule as gcnMstHinAutoPESCnStr, for the SP file.
	''' </summary>
	Public gcnMstHinAutoSPCnStr As String
	Public gcnMstHinAutoSPDatabase As New OleDbConnection

	Public Const gcintDisplayListMax As Short = 100 '図面カード表示用

	Public Sub OpenAutoPESDB()

		Dim strMsg As String
		' A missing file is not treated as an error: the connection string is cleared and the
		' connection is left as it was.
		If My.Computer.FileSystem.FileExists(gIni.strMstaFolder & "\" & gcstrMstHinAutoPES) = False Then
			gcnMstHinAutoPESCnStr = ""
			Exit Sub
		End If

		' An already open connection is kept, so the string is rebuilt only for a closed one.
		If gcnMstHinAutoPESDatabase.State = ConnectionState.Closed Then
			gcnMstHinAutoPESCnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strMstaFolder & "\" & gcstrMstHinAutoPES & _
				";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

			With gcnMstHinAutoPESDatabase
				.ConnectionString = gcnMstHinAutoPESCnStr
				Try
					.Open()

				Catch ex As Exception
					strMsg = ex.Message

					' Only a failure whose message equals this exact text stops the program with
					' End, after showing the file name. Any other failure leaves the connection
					' closed and clears the string.
					If strMsg = "パスワードが正しくありません。" Then
						MsgBox(strMsg & vbCrLf & "  " & gcstrMstHinAutoPES)
						End
					Else
						gcnMstHinAutoPESCnStr = ""
						Exit Sub
					End If
				End Try
			End With
		End If

	End Sub

	''' <summary>
	''' Mirrors OpenAutoPESDB for the SP file, with its own connection and string.
	''' </summary>
	Public Sub OpenAutoSPDB()

		Dim strMsg As String
		If My.Computer.FileSystem.FileExists(gIni.strMstaFolder & "\" & gcstrMstHinAutoSP) = False Then
			gcnMstHinAutoSPCnStr = ""
			Exit Sub
		End If

		If gcnMstHinAutoSPDatabase.State = ConnectionState.Closed Then
			gcnMstHinAutoSPCnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strMstaFolder & "\" & gcstrMstHinAutoSP & _
				";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

			With gcnMstHinAutoSPDatabase
				.ConnectionString = gcnMstHinAutoSPCnStr
				Try
					.Open()

				Catch ex As Exception
					strMsg = ex.Message

					If strMsg = "パスワードが正しくありません。" Then
						MsgBox(strMsg & vbCrLf & "  " & gcstrMstHinAutoSP)
						End
					Else
						gcnMstHinAutoSPCnStr = ""
						Exit Sub
					End If
				End Try
			End With
		End If
		
	End Sub

	''' <summary>
	''' Adds the non-null columns a1 to a16 of the tbl_notch row whose id equals intNotchType to
	''' cboNotch, in column order, stopping at the first null column. Only the first row is read,
	''' because the loop ends with Exit Do, and existing items are not cleared. Each value loses a
	''' leading 50Hz and everything from (50Hz) onwards; for example 50HzXY becomes XY, and XY(50Hz)
	''' 60Hz becomes XY.
	''' </summary>
	Public Sub SetNotch(ByVal intNotchType As Short, ByVal cboNotch As ComboBox)

		Dim intCnt As Short
		Dim strNotch As String
		gcmdMst.CommandText = "select * from tbl_notch WHERE id=" & intNotchType
		gdbRDMst = gcmdMst.ExecuteReader
		Do While gdbRDMst.Read
			'1
			If Not IsDBNull(gdbRDMst("a1")) Then
				strNotch = gdbRDMst("a1")
				' The prefix is tested as the first four bytes by AnsiLeftB, so the kept part is
				' the total byte length minus 4, taken from the right.
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'2
			If Not IsDBNull(gdbRDMst("a2")) Then
				strNotch = gdbRDMst("a2")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'3
			If Not IsDBNull(gdbRDMst("a3")) Then
				strNotch = gdbRDMst("a3")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'4
			If Not IsDBNull(gdbRDMst("a4")) Then
				strNotch = gdbRDMst("a4")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'5
			If Not IsDBNull(gdbRDMst("a5")) Then
				strNotch = gdbRDMst("a5")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'6

			If Not IsDBNull(gdbRDMst("a6")) Then
				strNotch = gdbRDMst("a6")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If


			'7
			If Not IsDBNull(gdbRDMst("a7")) Then
				strNotch = gdbRDMst("a7")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'8
			If Not IsDBNull(gdbRDMst("a8")) Then
				strNotch = gdbRDMst("a8")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'9
			If Not IsDBNull(gdbRDMst("a9")) Then
				strNotch = gdbRDMst("a9")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'10
			If Not IsDBNull(gdbRDMst("a10")) Then
				strNotch = gdbRDMst("a10")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'11
			If Not IsDBNull(gdbRDMst("a11")) Then
				strNotch = gdbRDMst("a11")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'12
			If Not IsDBNull(gdbRDMst("a12")) Then
				strNotch = gdbRDMst("a12")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'13
			If Not IsDBNull(gdbRDMst("a13")) Then
				strNotch = gdbRDMst("a13")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'14
			If Not IsDBNull(gdbRDMst("a14")) Then
				strNotch = gdbRDMst("a14")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'15
			If Not IsDBNull(gdbRDMst("a15")) Then
				strNotch = gdbRDMst("a15")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			'16
			If Not IsDBNull(gdbRDMst("a16")) Then
				strNotch = gdbRDMst("a16")
				If AnsiLeftB(strNotch, 4) = "50Hz" Then strNotch = AnsiRightB(strNotch, AnsiLenB(strNotch) - 4)
				If InStr(strNotch, "(50Hz)") > 0 Then strNotch = Left(strNotch, InStr(strNotch, "(50Hz)") - 1)
				cboNotch.Items.Add(strNotch)
				intCnt = intCnt + 1
			Else
				Exit Do
			End If

			Exit Do
		Loop
		gdbRDMst.Close()
		' Index 0 is selected only when at least one column was added; an empty result leaves the
		' selection as it was.
		If intCnt > 0 Then
			cboNotch.SelectedIndex = 0
		End If
	End Sub

	''' <summary>
	''' Clears cboColor and fills it with colour part numbers for strHinban. It then selects the
	''' entry equal to the part name stored on the master row, falling back to index 0.
	''' </summary>
	Public Sub SetColor(ByVal strHinban As String, ByVal cboColor As ComboBox)

		Dim i As Short, intCRCnt As Short
		Dim strCRType As String = ""
		Dim intFromType As Short = 0


		Dim strSelectHin As String  'ComboBox上から選択された製番
		strSelectHin = ""
		cboColor.Items.Clear()

		'半製品、ルーバーシャッター、FFU共通関数


		gcmdMst.CommandText = "select * from MstHinS0New WHERE MainPN=? Order by MainPN"
		gcmdMst.Parameters.Clear()
		gcmdMst.Parameters.AddWithValue("@MainPN", If(strHinban, ""))
		gdbRDMst = gcmdMst.ExecuteReader
		' Stops at the first row with a CRType or, failing that, an LVType. Within one row CRType
		' wins, so intFromType is 1 for the MstHinS7 path and 2 for the MstHinS4 path. Rows with
		' both columns null are skipped.
		Do While gdbRDMst.Read
			If Not IsDBNull(gdbRDMst("CRType")) Then
				strCRType = gdbRDMst("CRType")
				strSelectHin = gdbRDMst("CRName").ToString
				intFromType = 1
				Exit Do
			ElseIf Not IsDBNull(gdbRDMst("LVType")) Then
				strCRType = gdbRDMst("LVType")
				strSelectHin = gdbRDMst("LVMainPN").ToString
				intFromType = 2
				Exit Do
			End If
		Loop
		gdbRDMst.Close()
		gcmdMst.Parameters.Clear()


		' With no type found there is nothing to list, and cboColor stays empty.
		If Trim(strCRType) = "" Then Exit Sub '色は存在しない

		intCRCnt = 0
		If intFromType = 1 Then
			gcmdMst.CommandText = "select * from MstHinS7 WHERE CRType=? Order by CRType"
			gcmdMst.Parameters.Clear()
			gcmdMst.Parameters.AddWithValue("@CRType", strCRType)
			gdbRDMst = gcmdMst.ExecuteReader
			Do While gdbRDMst.Read
				' Every MstHinS7 row for the type adds its CRMainPN, duplicates included.
				cboColor.Items.Add(gdbRDMst("CRMainPN").ToString)
				intCRCnt = intCRCnt + 1
			Loop
			gdbRDMst.Close()
			gcmdMst.Parameters.Clear()
		End If

		'引込ボックス選択時
		If intFromType = 2 Then   'FFUルバーシャッター専用

			Dim strBufA As String = ""
			' This path works in two passes: first it collects Hinban values, then it replaces
			' each one with its LVMainPN.
			gcmdMst.CommandText = "select * from MstHinS4LNew WHERE LVType=? Order by LVType"
			gcmdMst.Parameters.Clear()
			gcmdMst.Parameters.AddWithValue("@LVType", strCRType)
			gdbRDMst = gcmdMst.ExecuteReader
			Do While gdbRDMst.Read
				If Not IsDBNull(gdbRDMst("Hinban")) Then
					cboColor.Items.Add(gdbRDMst("Hinban"))
					intCRCnt = intCRCnt + 1
				End If
			Loop
			gdbRDMst.Close()
			gcmdMst.Parameters.Clear()

			'色
			For intCRCnt = 0 To cboColor.Items.Count - 1
				gcmdMst.CommandText = "select * from MstHinS4 WHERE LVHinban=? Order by LVHinban"
				gcmdMst.Parameters.Clear()
				gcmdMst.Parameters.AddWithValue("@LVHinban", cboColor.Items(intCRCnt).ToString)
				gdbRDMst = gcmdMst.ExecuteReader
				Do While gdbRDMst.Read
					If Not IsDBNull(gdbRDMst("LVMainPN")) Then
						cboColor.Items(intCRCnt) = gdbRDMst("LVMainPN")
					End If
					' Only the first matching row is used.
					Exit Do
				Loop
				gdbRDMst.Close()
				gcmdMst.Parameters.Clear()
			Next
		End If

		'色はコンボボックスを選択する。
		If intCRCnt > 0 Then
			cboColor.SelectedIndex = 0
		End If

		' The comparison is late bound under Option Strict Off. If nothing equals strSelectHin,
		' the index 0 selection stands.
		For i = 0 To cboColor.Items.Count - 1

			If cboColor.Items(i) = strSelectHin Then
				cboColor.SelectedIndex = i
				Exit For
			End If
		Next

	End Sub

	''' <summary>
	''' Replaces objTarget's items with the strField column of every CodeIndexD row whose Code1
	''' equals strSyu, in RecNo order. When eco mode is 0, rows whose MESC reads as 1 are left out.
	''' setDuctSyurui calls this and SetCodeFigureforCombo with the same code, so the list and the
	''' combo line up index for index.
	''' </summary>
	Public Sub SetCodeFigureforList(ByRef strSyu As String, ByRef strField As String, ByRef objTarget As ListBox)

		Call OpenMstDB()

		objTarget.Items.Clear()

		gcmdMst.CommandText = "select * from CodeIndexD WHERE Code1=? ORDER BY RecNo"
		gcmdMst.Parameters.Clear()
		' OleDb binds ? placeholders by position, not by name, so the order of AddWithValue calls
		' must match the SQL. A null code is sent as an empty string.
		gcmdMst.Parameters.AddWithValue("@Code1", If(strSyu, ""))
		gdbRDMst = gcmdMst.ExecuteReader
		Do While gdbRDMst.Read

			If gIni.intEcoMode = 0 Then '非エコ認定
				If CIntSafty(gdbRDMst("MESC")) = 1 Then Continue Do
			End If

			objTarget.Items.Add(gdbRDMst(strField).ToString)

		Loop
		gdbRDMst.Close()
		gcmdMst.Parameters.Clear()

	End Sub

	''' <summary>
	''' Uses the same query and filter as SetCodeFigureforList; keep the two in step, since
	''' setDuctSyurui removes entries from both at the same index.
	''' </summary>
	Public Sub SetCodeFigureforCombo(ByRef strSyu As String, ByRef strField As String, ByRef objTarget As ComboBox)

		Call OpenMstDB()

		objTarget.Items.Clear()

		gcmdMst.CommandText = "select * from CodeIndexD WHERE Code1=? ORDER BY RecNo"
		gcmdMst.Parameters.Clear()
		gcmdMst.Parameters.AddWithValue("@Code1", If(strSyu, ""))
		gdbRDMst = gcmdMst.ExecuteReader
		Do While gdbRDMst.Read

			If gIni.intEcoMode = 0 Then '非エコ認定
				If CIntSafty(gdbRDMst("MESC")) = 1 Then Continue Do
			End If

			objTarget.Items.Add(gdbRDMst(strField).ToString)

		Loop
		gdbRDMst.Close()
		gcmdMst.Parameters.Clear()

	End Sub

	''' <summary>
	''' Returns the trimmed Name of the last CodeIndexD row that matches both codes and passes the
	''' MESC filter, or an empty string when none does. It uses its own command on gcnMstDatabase
	''' rather than gcmdMst, so the shared command's text and parameters are untouched.
	''' </summary>
	Public Function SetCodeFiguretoName(ByRef strSyu As String, ByRef strCode As String) As String

		Dim strWk As String
		Dim cmdCodeIndexD As OleDbCommand
		Dim rdoCodeIndexD As OleDbDataReader

		strWk = ""
		Call OpenMstDB()

		cmdCodeIndexD = New OleDbCommand
		cmdCodeIndexD.Connection = gcnMstDatabase

		cmdCodeIndexD.CommandText = "select * from CodeIndexD WHERE Code1=? AND Code2=? ORDER BY RecNo"
		cmdCodeIndexD.Parameters.AddWithValue("@Code1", If(strSyu, ""))
		cmdCodeIndexD.Parameters.AddWithValue("@Code2", If(strCode, ""))
		rdoCodeIndexD = cmdCodeIndexD.ExecuteReader
		Do While rdoCodeIndexD.Read

			If gIni.intEcoMode = 0 Then '非エコ認定
				If CIntSafty(rdoCodeIndexD("MESC")) = 1 Then Continue Do
			End If

			' Each passing row overwrites strWk, so with duplicates the highest RecNo wins.
			strWk = Trim(rdoCodeIndexD("Name"))
		Loop
		rdoCodeIndexD.Close()
		SetCodeFiguretoName = strWk


	End Function

	''' <summary>
	''' The reverse of SetCodeFiguretoName: returns the trimmed Code2 of the last passing row whose
	''' Name matches, or an empty string.
	''' </summary>
	Public Function SetCodeFiguretoCode2(ByRef strSyu As String, ByRef strName As String) As String

		Dim strWk As String
		Dim cmdCodeIndexD As OleDbCommand
		Dim rdoCodeIndexD As OleDbDataReader

		strWk = ""
		Call OpenMstDB()

		cmdCodeIndexD = New OleDbCommand
		cmdCodeIndexD.Connection = gcnMstDatabase

		cmdCodeIndexD.CommandText = "select * from CodeIndexD WHERE Code1=? AND Name=? ORDER BY RecNo"
		cmdCodeIndexD.Parameters.AddWithValue("@Code1", If(strSyu, ""))
		cmdCodeIndexD.Parameters.AddWithValue("@Name", If(strName, ""))
		rdoCodeIndexD = cmdCodeIndexD.ExecuteReader
		Do While rdoCodeIndexD.Read

			If gIni.intEcoMode = 0 Then '非エコ認定
				If CIntSafty(rdoCodeIndexD("MESC")) = 1 Then Continue Do
			End If

			strWk = Trim(rdoCodeIndexD("Code2"))
		Loop
		rdoCodeIndexD.Close()
		SetCodeFiguretoCode2 = strWk

	End Function

	''' <summary>
	''' Fills cboSyurui with names and lstSyurui with Code2 values for DuctSyu. It then removes
	''' entries from both at the same index according to tblHinDuctList for intSelectPlanGroupNo,
	''' and finally selects the remembered duct type.
	''' </summary>
	Public Sub setDuctSyurui(ByVal intSelectPlanGroupNo As Short, ByRef cboSyurui As ComboBox, ByRef lstSyurui As ListBox)

		Dim i As Short
		Dim j As Short
		Dim strBufCode2 As String
		Dim strCode2() As String
		Dim intRecCnt As Short
		Dim strMESC As String
		Dim strMESCAll() As String
		Dim k As Short
		Dim intIdx As Short

		strBufCode2 = ""
		intRecCnt = 0
		strMESC = ""

		Call SetCodeFigureforCombo("DuctSyu", "Name", cboSyurui)
		Call SetCodeFigureforList("DuctSyu", "Code2", lstSyurui)

		If intSelectPlanGroupNo = 1 Then '標準
			' Group 1 reads the PES database and every other group reads SP; the chosen connection
			' must already be open.
			gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
		Else
			gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
		End If

		'ダクト種類用マスター読込
		gcmdMstHinAuto.CommandText = "select * from tblHinDuctList WHERE GroupNo=" & intSelectPlanGroupNo & " Order by GroupNo,Code2"
		gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader
		' Builds two parallel comma lists, so position k in strCode2 matches position k in
		' strMESCAll.
		Do While gdbRDMstHinAuto.Read

			If strBufCode2 <> "" Then
				strBufCode2 = strBufCode2 & ","
				strMESC = strMESC & ","

			End If
			strBufCode2 = strBufCode2 & Trim(gdbRDMstHinAuto("Code2").ToString)
			' L_W.PlanNo below 80 takes mesc_ND, otherwise mesc. Each value passes through
			' CIntSafty before being appended.
			If L_W.PlanNo < 80 Then
				strMESC = strMESC & CIntSafty(gdbRDMstHinAuto("mesc_ND").ToString)
			Else
				strMESC = strMESC & CIntSafty(gdbRDMstHinAuto("mesc").ToString)
			End If

		Loop
		gdbRDMstHinAuto.Close()

		strCode2 = Split(strBufCode2, ",")
		strMESCAll = Split(strMESC, ",")

		i = 0
		k = 0
		' Walking backwards means RemoveAt on index j never shifts the indexes still to be
		' visited, and both controls stay aligned.
		For j = lstSyurui.Items.Count - 1 To 0 Step -1

			' IndexOf on the joined string is only a substring test: with codes 10,20, the code 0
			' passes it. The exact loop below decides, and k left at -1 after it means no exact
			' match, which removes the entry.
			intIdx = strBufCode2.IndexOf(lstSyurui.Items(j))

			If intIdx > -1 Then
				k = -1


				'最終コード格納
				For i = 0 To strCode2.GetUpperBound(0)
					If strCode2(i) = lstSyurui.Items(j) Then
						k = i
						Exit For
					End If

				Next
				If k <> -1 Then

					' MESC 0, or any value other than 1 or 2, keeps the entry. 2 always removes
					' it. 1 removes it unless eco mode is 1 and the customer is 0.
					Select Case strMESCAll(k)
						Case "0" '0：該当コードなし

						Case "1" 'エコリスト1

							If gIni.intEcoMode = 1 And gIni.intCustomer = 0 Then '特定の顧客はエコリスト1
								'処理なし
							Else
								lstSyurui.Items.RemoveAt(j)
								cboSyurui.Items.RemoveAt(j)
							End If

						Case "2" 'エコリスト2

							lstSyurui.Items.RemoveAt(j)
							cboSyurui.Items.RemoveAt(j)

					End Select

				End If

				If k = -1 Then
					lstSyurui.Items.RemoveAt(j)
					cboSyurui.Items.RemoveAt(j)
				End If
			Else
				' A code absent from the joined list is removed, except 999, which is kept.
				If lstSyurui.Items(j) = "999" Then
				Else
					lstSyurui.Items.RemoveAt(j)
					cboSyurui.Items.RemoveAt(j)
				End If
			End If

		Next

		' With no remembered type, the first entry is selected. Otherwise gIni.strDuctSyurui is
		' saved and restored around SelectedIndex = 0, so any change made to it while that
		' selection is set does not affect the match below. If no entry matches, index 0 stays
		' selected.
		If Trim(gIni.strDuctSyurui) = "" Then
			cboSyurui.SelectedIndex = 0
		Else
			Dim buf As String
			buf = gIni.strDuctSyurui
			cboSyurui.SelectedIndex = 0
			gIni.strDuctSyurui = buf

			For i = 0 To lstSyurui.Items.Count - 1
				If gIni.strDuctSyurui = lstSyurui.Items(i) Then
					cboSyurui.SelectedIndex = i
					Exit For
				End If
			Next
		End If


	End Sub

	''' <summary>
	''' Returns the RingPlate of the first tbl_grille_V row for the grille part number, or an empty
	''' string when there is none.
	''' </summary>
	Public Function GetRingPlate(ByRef strGrileHinban As String) As String

		GetRingPlate = ""

		gcmdMst.CommandText = "select * from tbl_grille_V WHERE Hinban_GR =? Order by Hinban_GR"
		gcmdMst.Parameters.Clear()
		gcmdMst.Parameters.AddWithValue("@Hinban_GR", If(strGrileHinban, ""))
		gdbRDMst = gcmdMst.ExecuteReader
		Do While gdbRDMst.Read
			GetRingPlate = gdbRDMst("RingPlate").ToString
			Exit Do
		Loop
		gdbRDMst.Close()
		gcmdMst.Parameters.Clear()

	End Function


	''' <summary>
	''' For each tblBuzaiD row of kind D or V, sets or refreshes its floor ID and name. It copies
	''' them to the tblHinbanK rows whose GroopNo equals the row's HontID.
	''' </summary>
	Public Sub SetFloorID_80()

		Dim i As Short
		Dim intFloorID As Short
		Dim intBuzaiID As Short
		Dim intHontID As Short
		Dim intZumenID As Short

		' Ten slots are declared, but only indexes 0 to 8 are filled and searched, giving floor
		' IDs 1 to 9.
		Dim KaisouAry(9) As String
		Dim strbufKaisou As String
		Dim strSQL As String
		Dim NewFloorID As Integer
		Dim NewFloorName As String


		KaisouAry(0) = L_W.Floor_1
		KaisouAry(1) = L_W.Floor_2
		KaisouAry(2) = L_W.Floor_3
		KaisouAry(3) = L_W.Floor_4
		KaisouAry(4) = L_W.Floor_5
		KaisouAry(5) = L_W.Floor_6
		KaisouAry(6) = L_W.Floor_7
		KaisouAry(7) = L_W.Floor_8
		KaisouAry(8) = L_W.Floor_9
		strbufKaisou = ""

		strSQL = "select * from tblBuzaiD WHERE Kigou='D' OR Kigou='V'"
		gcmd.CommandText = strSQL
		' A failing select ends the routine. After it, while On Error Resume Next is in effect, a
		' failing statement is passed over and the loop goes on.
		On Error Resume Next
		gdbRD = gcmd.ExecuteReader()
		If Err.Number <> 0 Then Exit Sub
		If gdbRD.HasRows = True Then

			Do While gdbRD.Read
				strbufKaisou = Trim(gdbRD("FloorName").ToString)
				intBuzaiID = CIntSafty(gdbRD("BuzaiID").ToString)
				intHontID = CIntSafty(gdbRD("HontID").ToString)
				intZumenID = CIntSafty(gdbRD("ZumenID").ToString)

				' FloorID 0 means no floor is assigned yet, so the stored floor name is matched
				' against the nine names; a name equal to L_W.Floor_3 gives ID 3.
				If CIntSafty(gdbRD("FloorID").ToString) = 0 Then
					NewFloorID = 0
					NewFloorName = ""

					For i = 0 To 8
						If Trim(strbufKaisou) = Trim(KaisouAry(i)) Then
							NewFloorID = i + 1
							NewFloorName = Trim(KaisouAry(i))
							Exit For
						End If
					Next

					Dim cmdDrow As New OleDbCommand
					cmdDrow.Connection = gcnDatabase

					' With no name match, the first tblRoom row for the same ZumenID supplies the
					' floor ID and name. If there is none, the ID stays 0 and nothing is updated.
					If NewFloorID = 0 Then

						cmdDrow.CommandText = "select * from tblRoom WHERE ZumenID=" & intZumenID & " ORDER BY ZumenID,SeqNumber"
						Dim rddrow As OleDbDataReader
						On Error Resume Next
						rddrow = cmdDrow.ExecuteReader()
						If rddrow.HasRows = True Then

							Do While rddrow.Read
								NewFloorID = CIntSafty(rddrow("FloorID").ToString)
								NewFloorName = Trim(rddrow("FloorNew").ToString)
								Exit Do
							Loop
						End If
						rddrow.Close()

					End If

					If NewFloorID <> 0 Then
						' FloorID and BuzaiID are numbers and are concatenated into the SQL; only
						' the name goes through a parameter.
						cmdDrow.CommandText = "UPDATE tblBuzaiD SET FloorID=" & NewFloorID & " , FloorName=? WHERE BuzaiID=" & intBuzaiID
						cmdDrow.Parameters.Clear()
						cmdDrow.Parameters.AddWithValue("@FloorName", NewFloorName)
						cmdDrow.ExecuteNonQuery()

						cmdDrow.CommandText = "UPDATE tblHinbanK SET FloorID=" & NewFloorID & " , FloorNew=? WHERE GroopNo=" & intHontID
						cmdDrow.Parameters.Clear()
						cmdDrow.Parameters.AddWithValue("@FloorNew", NewFloorName)
						cmdDrow.ExecuteNonQuery()

					End If

				Else
					'構想名
					NewFloorName = strbufKaisou

					'新しいFloorID
					intFloorID = CIntSafty(gdbRD("FloorID").ToString)
					' For rows that already have a FloorID, the name starts as the stored one and
					' is replaced by the first tblRoom FloorNew for that ID. The updates therefore
					' run only when the room table holds a different name.
					Dim cmdDrow As New OleDbCommand
					cmdDrow.Connection = gcnDatabase
					cmdDrow.CommandText = "select * from tblRoom WHERE FloorID=" & intFloorID & " ORDER BY FloorID"
					Dim rddrow As OleDbDataReader
					On Error Resume Next
					rddrow = cmdDrow.ExecuteReader()
					If rddrow.HasRows = True Then

						Do While rddrow.Read
							NewFloorName = Trim(rddrow("FloorNew").ToString)
							Exit Do
						Loop
					End If

					rddrow.Close()

					If strbufKaisou <> NewFloorName Then
						cmdDrow.CommandText = "UPDATE tblBuzaiD SET FloorName=? WHERE BuzaiID=" & intBuzaiID
						cmdDrow.Parameters.Clear()
						cmdDrow.Parameters.AddWithValue("@FloorName", NewFloorName)
						cmdDrow.ExecuteNonQuery()

						cmdDrow.CommandText = "UPDATE tblHinbanK SET FloorNew=? WHERE GroopNo=" & intHontID
						cmdDrow.Parameters.Clear()
						cmdDrow.Parameters.AddWithValue("@FloorNew", NewFloorName)
						cmdDrow.ExecuteNonQuery()
					End If

				End If
			Loop
		End If

		gdbRD.Close()
		' Normal error handling returns only after the outer reader is closed.
		On Error GoTo 0

	End Sub
End Module
