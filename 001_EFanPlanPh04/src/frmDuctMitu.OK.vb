' When OK is pressed, the form rebuilds the estimate part rows in tblBuzaiK from the duct list
' grid and the lstX0 list box. For plan number 80, it then adds joint parts derived for each main
' part in tblHinbanD, looked up in tblHinAddEstimate. Finally it saves the selected options to
' tblMituSitei and closes the form with DialogResult OK. Old rows of each kind are deleted before
' they are rebuilt, so pressing OK again does not duplicate them. Every row is written as an
' INSERT of its key columns followed by an UPDATE, keyed on the same values, that fills the
' remaining columns. The shared gcmd command carries every write, and gcmdMstHinAuto is switched
' between two connections during lookups and then put back.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Partial Friend Class frmDuctMitu
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Runs in four stages, in this order: grid rows, list box items, derived joint rows for plan
	''' 80, then option flags. Errors outside the guarded UPDATEs go to ErrHandle.
	''' </summary>
	Public Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim bolExists As Boolean
		Dim i As Short
		Dim intEtcFYVB As Short
		Dim intFYVB As Short
		Dim intHoodSw As Short
		Dim intPacFlg As Short
		Dim intRetry As Short
		Dim intNotFound As Short
		Dim Syu As Short = 0
		Dim intZai As Short
		Dim Hinban As String = ""
		Dim Hinmei As String = ""
		
		intHoodSw = 0
		intNotFound = 0
		intRetry = 0
		intPacFlg = 0
		
		On Error GoTo ErrHandle
		
		' Clears all rows this method writes for rooms 310 and 311, so the grid loop below
		' recreates them from the current grid contents.
		gcmd.CommandText = "delete * from tblBuzaiK WHERE RoomID=310"
		gcmd.ExecuteNonQuery()
		gcmd.CommandText = "delete * from tblBuzaiK WHERE RoomID=311"
		gcmd.ExecuteNonQuery()
		
		' Rows 0 and 1 are skipped, so data starts at index 2. Only rows whose Dai3 column
		' converts to a non-zero count are written.
		For i = 2 To flexDuctList.Rows.Count - 1
			If CIntSafty(flexDuctList(i, basMituTotal.DuctListTextMatrixIndex.mcintList_Dai3)) <> 0 Then
				' intPacFlg is reset for each row, but Syu is not. A code that matches no Case
				' keeps the previous row's Syu, or 0 on the first written row.
				intPacFlg = 0
				Select Case flexDuctList(i, 0)
					' Select Case uses the first matching Case, so H0, which also appears in a
					' later Case, is handled here. Both Cases give Syu 1.
					Case "D0", "D1", "D2", "D3", "D4", "N0", "N1", "N2", "N3", "N4", "H0", "H1", "F0", "F1", "F2", "F3", "S0", "S1", "X0", "Y0", "X1", "Y1", "Y2", "Y3"
						Syu = 1
					Case "D5", "D6", "D7", "D8", "D9", "D10", "D11", "D12", "D13", "D14", "D15"
						Syu = 1
					Case "N5", "N6", "N7", "N8", "N9", "N10", "N11", "N12", "N13", "N14", "N15"
						Syu = 1
					Case "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "F13", "F14", "F15"
						Syu = 1
					Case "H0", "H2", "H3", "H4", "H5", "H6", "H7", "H8", "H9", "H10", "H11", "H12", "H13", "H14", "H15"
						Syu = 1
					Case "S2", "S3", "S4", "S5", "S6", "S7", "S8", "S9", "S10", "S11", "S12", "S13", "S14", "S15"
						Syu = 1
					Case "W0", "W1", "W2", "W3", "W4", "W5", "W6", "W7", "W8", "W9", "W10", "W11", "W12", "W13", "W14", "W15"
						Syu = 1
					Case "X2", "X3", "X4", "X5", "X6", "X7", "X8", "X9", "X10", "X11", "X12", "X13", "X14", "X15"
						Syu = 1
					Case "Z1", "Z2", "Z3", "Z4", "Z5", "Z6", "Z7", "Z8", "Z9", "Z10", "Z11", "Z12", "Z13", "Z14", "Z15"
						Syu = 1
					Case "D16", "D17", "D18", "D19", "D20", "D21", "D22", "D23", "D24"
						Syu = 1
					' D25 to D30 are the only D codes that set intPacFlg, which sends their rows
					' to room 311 instead of 310.
					Case "D25", "D26", "D27", "D28", "D29", "D30"
						Syu = 1
						intPacFlg = 1
					Case "N16", "N17", "N18", "N19", "N20", "N21", "N22", "N23", "N24", "N25", "N26", "N27", "N28", "N29", "N30"
						Syu = 1
					Case "N31", "N32", "N33", "N34", "N35", "N36", "N37", "N38", "N39", "N40", "N41", "N42", "N43", "N44", "N45", "N46", "N47", "N48", "N49", "N50"
						Syu = 1
					Case "H16", "H17", "H18", "H19", "H20", "H21", "H22", "H23", "H24", "H25", "H26", "H27", "H28", "H29", "H30"
						Syu = 1
					Case "F16", "F17", "F18", "F19", "F20", "F21", "F22", "F23", "F24", "F25", "F26", "F27", "F28", "F29", "F30"
						Syu = 1
					Case "S16", "S17", "S18", "S19", "S20", "S21", "S22", "S23", "S24", "S25", "S26", "S27", "S28", "S29", "S30"
						Syu = 1
					Case "W16", "W17", "W18", "W19", "W20", "W21", "W22", "W23", "W24", "W25", "W26", "W27", "W28", "W29", "W30"
						Syu = 1
					Case "X16", "X17", "X18", "X19", "X20", "X21", "X22", "X23", "X24", "X25", "X26", "X27", "X28", "X29", "X30"
						Syu = 1
					Case "Z16", "Z17", "Z18", "Z19", "Z20", "Z21", "Z22", "Z23", "Z24", "Z25", "Z26", "Z27", "Z28", "Z29", "Z30"
						Syu = 1
					' T codes use Syu 8, and each row's part number decides the room. If
					' IsPAC_Buzai on GetKikiFlg_N of the part number returns 1, the row goes to
					' room 311.
					Case "T0", "T1", "T2", "T3", "T4", "T5", "T6", "T7", "T8", "T9", "T10"
						Syu = 8
						Hinban = Trim(flexDuctList(i, 1))
						If IsPAC_Buzai(GetKikiFlg_N(Hinban)) = 1 Then
							intPacFlg = 1
						Else
							intPacFlg = 0
						End If
					' R1 is the only code that gives Syu 11.
					Case "R1"
						Syu = 11
				End Select
				
				' A blank part number or name becomes a single space, so the INSERT and the
				' UPDATE's WHERE clause use the same stored value. Single quotes are doubled
				' before they are embedded in SQL.
				Hinban = Trim(flexDuctList(i, 1))
				If Hinban = "" Then
					Hinban = " "
				End If
				Hinmei = Trim(flexDuctList(i, 2))
				If Hinmei = "" Then
					Hinmei = " "
				End If
				
				' Room 311 holds rows flagged by intPacFlg, and room 310 holds all others.
				If intPacFlg = 1 Then
					gcmd.CommandText = "INSERT INTO tblBuzaiK (RoomID,Syu,HinbanB,HinName) values(" & 311 & "," & Syu & ",'" & Replace(Hinban, "'", "''") & "','" & Replace(Hinmei, "'", "''") & "')"
					gcmd.ExecuteNonQuery()
				Else
					gcmd.CommandText = "INSERT INTO tblBuzaiK (RoomID,Syu,HinbanB,HinName) values(" & 310 & "," & Syu & ",'" & Replace(Hinban, "'", "''") & "','" & Replace(Hinmei, "'", "''") & "')"
					gcmd.ExecuteNonQuery()
				End If
				
				' Fills the quantity, unit price, length and needed length for the row just
				' inserted. DlenNeed is count times length; for example, Dai3 3 and Len 2.5 give
				' 7.5.
				gcmd.CommandText = "UPDATE tblBuzaiK SET Syu=" & Syu
				gcmd.CommandText &= " ,HinbanB='" & Replace(Hinban, "'", "''") & "'"
				gcmd.CommandText &= " ,HinName='" & Replace(Hinmei, "'", "''") & "'"
				gcmd.CommandText &= " ,Daisu=" & CIntSafty(flexDuctList(i, basMituTotal.DuctListTextMatrixIndex.mcintList_Dai3))
				gcmd.CommandText &= " ,Tanka=" & CLngSafty(flexDuctList(i, basMituTotal.DuctListTextMatrixIndex.mcintList_Tanka))
				gcmd.CommandText &= " ,Dlen=" & CSngSafty(flexDuctList(i, basMituTotal.DuctListTextMatrixIndex.mcintList_Len))
				gcmd.CommandText &= " ,DlenNeed=" & CIntSafty(flexDuctList(i, basMituTotal.DuctListTextMatrixIndex.mcintList_Dai3)) * CSngSafty(flexDuctList(i, basMituTotal.DuctListTextMatrixIndex.mcintList_Len))
				' The WHERE clause matches room, Syu and part number only. If two grid rows share
				' a code group and part number, this UPDATE rewrites both of their rows with the
				' later row's values.
				If intPacFlg = 1 Then
					gcmd.CommandText &= " WHERE RoomID=311 AND Syu=" & Syu & " AND HinbanB='" & Replace(Hinban, "'", "''") & "'"
				Else
					gcmd.CommandText &= " WHERE RoomID=310 AND Syu=" & Syu & " AND HinbanB='" & Replace(Hinban, "'", "''") & "'"
				End If
				' A failure of this UPDATE is ignored and the loop continues. The error handler is
				' restored right after.
				On Error Resume Next
				gcmd.ExecuteNonQuery()
				On Error GoTo ErrHandle
			End If
		Next i
		
		' Each list box item is written as a room 310, Syu 1 row with a blank part number,
		' quantity 1, and zero price and length.
		If lstX0.Items.Count > 0 Then
			For i = 0 To lstX0.Items.Count - 1
				Hinban = " "
				Hinmei = Trim(CStr(lstX0.Items(i)))
				If Hinmei = "" Then
					Hinmei = " "
				End If
				' The items X0, Y0 and Z0 are stored under fixed descriptive names. Any other item
				' is stored under its own trimmed text.
				If lstX0.Items(i) = "X0" Then
					Hinmei = "硬質ダクト(別途手配品)"
				ElseIf lstX0.Items(i) = "Y0" Then
					Hinmei = "亜鉛ﾒｯｷ鋼管(別途手配品)"
				ElseIf lstX0.Items(i) = "Z0" Then
					Hinmei = "塩化ﾋﾞﾆｰﾙ管(別途手配品)"
				End If
				
				gcmd.CommandText = "INSERT INTO tblBuzaiK (RoomID,Syu,HinbanB,HinName) values(" & 310 & "," & 1 & ",'" & Replace(Hinban, "'", "''") & "','" & Replace(Hinmei, "'", "''") & "')"
				gcmd.ExecuteNonQuery()
				
				gcmd.CommandText = "UPDATE tblBuzaiK SET Syu=" & 1
				gcmd.CommandText &= " ,HinbanB='" & Replace(Hinban, "'", "''") & "'"
				gcmd.CommandText &= " ,HinName='" & Replace(Hinmei, "'", "''") & "'"
				gcmd.CommandText &= " ,Daisu=1"
				gcmd.CommandText &= " ,Tanka=0"
				gcmd.CommandText &= " ,Dlen=0"
				gcmd.CommandText &= " ,DlenNeed=0"
				' HinName is part of the key here because HinbanB is a single space for every
				' item, so only the name tells these rows apart.
				gcmd.CommandText &= " WHERE RoomID=310 AND Syu=" & 1 & " AND HinbanB='" & Replace(Hinban, "'", "''") & "' AND HinName='" & Replace(Hinmei, "'", "''") & "'"
				On Error Resume Next
				gcmd.ExecuteNonQuery()
				On Error GoTo ErrHandle
			Next i
		End If
		
		' Plan 80 only. For each main part in tblHinbanD, a joint part for the selected joint
		' option is looked up and stored under Syu 21 to 24.
		If L_W.PlanNo = 80 Then
			Dim cmdHinban As System.Data.OleDb.OleDbCommand
			Dim cmdPoint As System.Data.OleDb.OleDbCommand
			Dim rdHinban As System.Data.OleDb.OleDbDataReader
			Dim rdPoint As System.Data.OleDb.OleDbDataReader
			Dim intAutoZai As Short
			Dim intCount As Short
			Dim intDaisu As Short
			Dim intBuzaiID As Short
			Dim intRoomID As Short
			Dim intIPflg As Short
			Dim lngTanka As Integer
			Dim strMainHinban As String
			Dim strSlaveHinban As String
			Dim intEaBuzaiID As Short
			Dim intFNFlg As Short
			Dim intOaBuzaiID As Short
			Dim strEaDsyu As String
			Dim strOaDsyu As String
			
			strMainHinban = ""
			intCount = 0
			strSlaveHinban = ""
			intDaisu = 0
			intRoomID = 0
			intIPflg = 0
			lngTanka = 0
			intAutoZai = 0
			intBuzaiID = 0
			cmdHinban = New System.Data.OleDb.OleDbCommand()
			cmdHinban.Connection = gcnDatabase
			cmdPoint = New System.Data.OleDb.OleDbCommand()
			cmdPoint.Connection = gcnDatabase
			
			' Default Syu is 21 for optFYVB_0 and 22 for optFYVB_1. The hood and material choices
			' below may change it.
			If optFYVB_0.Checked Then
				intIPflg = 21
			End If
			If optFYVB_1.Checked Then
				intIPflg = 22
			End If
			
			' The old joint rows are deleted before optFYVB_2 is checked. When optFYVB_2 is
			' selected, previous joint rows are removed and none are added.
			gcmd.CommandText = "delete * from tblBuzaiK WHERE Syu=21"
			gcmd.ExecuteNonQuery()
			gcmd.CommandText = "delete * from tblBuzaiK WHERE Syu=22"
			gcmd.ExecuteNonQuery()
			gcmd.CommandText = "delete * from tblBuzaiK WHERE Syu=23"
			gcmd.ExecuteNonQuery()
			gcmd.CommandText = "delete * from tblBuzaiK WHERE Syu=24"
			gcmd.ExecuteNonQuery()
			
			If Not optFYVB_2.Checked Then
				intAutoZai = 0
				If chkHood.Checked Then
					intHoodSw = 1
				Else
					intHoodSw = 0
				End If
				' With the hood on, optZai_1 gives 21 or 22 and optZai_2 gives 23 or 24. Neither
				' sets intAutoZai, so each main part's partners decide the flag. With the hood
				' off, the default from above is kept.
				If intHoodSw = 1 Then
					If optZai_1.Checked Then
						If optFYVB_0.Checked Then
							intIPflg = 21
						Else
							intIPflg = 22
						End If
					ElseIf optZai_2.Checked Then
						If optFYVB_0.Checked Then
							intIPflg = 23
						Else
							intIPflg = 24
						End If
					Else
						intAutoZai = 1
					End If
				End If
				
				' PlanGroupNo 1 reads the PES master database, and every other group reads the SP
				' one.
				If L_W.PlanGroupNo = 1 Then
					gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
				Else
					gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
				End If
				
				' HontID of each tblHinbanD row becomes the RoomID of the joint row written for
				' it.
				cmdHinban.CommandText = "select * from tblHinbanD ORDER BY HontID"
				rdHinban = cmdHinban.ExecuteReader()
				If rdHinban.HasRows Then
					Do While rdHinban.Read()
						strMainHinban = rdHinban("Hinban").ToString()
						intCount = 1
						intRoomID = CIntSafty(rdHinban("HontID").ToString())
						intBuzaiID = CIntSafty(rdHinban("BuzaiID").ToString())
						
						' Finds the OA and EA partner parts linked with AiteKigou R. If several
						' rows share a side, the last one read wins. A side with no row keeps ID 0
						' and is not looked up.
						If intAutoZai = 1 Then
							intOaBuzaiID = 0
							intEaBuzaiID = 0
							cmdPoint.CommandText = "select * from tblPointD WHERE BuzaiID=" & intBuzaiID & " AND (SR='OA' or SR='EA') AND AiteKigou='R' ORDER BY BuzaiID"
							rdPoint = cmdPoint.ExecuteReader()
							If rdPoint.HasRows Then
								Do While rdPoint.Read()
									If rdPoint("SR").ToString() = "OA" Then
										intOaBuzaiID = CIntSafty(rdPoint("AiteBuzaiID").ToString())
									End If
									If rdPoint("SR").ToString() = "EA" Then
										intEaBuzaiID = CIntSafty(rdPoint("AiteBuzaiID").ToString())
									End If
								Loop
							End If
							rdPoint.Close()
							
							' Only the first tblBuzaiD row is read for each partner's Dsyu.
							strOaDsyu = ""
							strEaDsyu = ""
							If intOaBuzaiID <> 0 Then
								cmdPoint.CommandText = "select * from tblBuzaiD WHERE BuzaiID=" & intOaBuzaiID & " ORDER BY BuzaiID"
								rdPoint = cmdPoint.ExecuteReader()
								If rdPoint.HasRows Then
									Do While rdPoint.Read()
										strOaDsyu = Trim(rdPoint("Dsyu").ToString())
										Exit Do
									Loop
								End If
								rdPoint.Close()
							End If
							If intEaBuzaiID <> 0 Then
								cmdPoint.CommandText = "select * from tblBuzaiD WHERE BuzaiID=" & intEaBuzaiID & " ORDER BY BuzaiID"
								rdPoint = cmdPoint.ExecuteReader()
								If rdPoint.HasRows Then
									Do While rdPoint.Read()
										strEaDsyu = Trim(rdPoint("Dsyu").ToString())
										Exit Do
									Loop
								End If
								rdPoint.Close()
							End If
							
							' If either partner's Dsyu starts with F or N, Syu 23 or 24 is used,
							' otherwise 21 or 22. Example: OA partner Dsyu F12 with optFYVB_0
							' checked gives 23.
							intFNFlg = 0
							If AnsiLeftB(strOaDsyu, 1) = "F" Or AnsiLeftB(strOaDsyu, 1) = "N" Then
								intFNFlg = 1
							End If
							If AnsiLeftB(strEaDsyu, 1) = "F" Or AnsiLeftB(strEaDsyu, 1) = "N" Then
								intFNFlg = 1
							End If
							If intFNFlg = 1 Then
								If optFYVB_0.Checked Then
									intIPflg = 23
								Else
									intIPflg = 24
								End If
							Else
								If optFYVB_0.Checked Then
									intIPflg = 21
								Else
									intIPflg = 22
								End If
							End If
						End If
						
						' Lookup loop. The first query uses this plan group, main part and flag,
						' and only its first row is used. For group 1, no match ends the search.
						' For other groups, a row for the main part under any flag ends the search
						' without a joint part. Otherwise, one retry uses GroupNo 1 on the PES
						' connection, and the loop then exits.
						intNotFound = 0
						intRetry = 0
						strSlaveHinban = ""
						intDaisu = 0
						gcmdMstHinAuto.CommandText = "select * from tblHinAddEstimate  WHERE GroupNo=" & L_W.PlanGroupNo & " AND MainPN='" & Replace(strMainHinban, "'", "''") & "' AND IPflg=" & intIPflg & " ORDER BY MainPN"
						Do
							gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader()
							If Not gdbRDMstHinAuto.HasRows Then
								If L_W.PlanGroupNo > 1 Then
									intNotFound = 1
								End If
							Else
								Do While gdbRDMstHinAuto.Read()
									strSlaveHinban = gdbRDMstHinAuto("Hinban_Slave").ToString()
									intDaisu = CIntSafty(gdbRDMstHinAuto("Daisu").ToString())
									Exit Do
								Loop
							End If
							gdbRDMstHinAuto.Close()
							
							If intNotFound = 1 Then
								' Checks whether the main part exists in the group under any
								' IPflg. If it does, the loop stops and strSlaveHinban stays
								' empty.
								gcmdMstHinAuto.CommandText = "select * from tblHinAddEstimate  WHERE GroupNo=" & L_W.PlanGroupNo & " AND MainPN='" & Replace(strMainHinban, "'", "''") & "' ORDER BY MainPN"
								gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader()
								If gdbRDMstHinAuto.HasRows Then
									Do While gdbRDMstHinAuto.Read()
										intNotFound = 0
										intRetry = 0
										Exit Do
									Loop
								End If
								gdbRDMstHinAuto.Close()
							End If
							
							If intNotFound = 1 Then
								If intRetry = 0 Then
									intNotFound = 0
									' intRetry limits the fallback to one pass. On the second
									' miss, the connection is set back to SP and the loop exits.
									intRetry = 1
									gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
									gcmdMstHinAuto.CommandText = "select * from tblHinAddEstimate  WHERE GroupNo=" & 1 & " AND MainPN='" & Replace(strMainHinban, "'", "''") & "' AND IPflg=" & intIPflg & " ORDER BY MainPN"
								Else
									gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
									intNotFound = 0
									intRetry = 0
									Exit Do
								End If
							Else
								Exit Do
							End If
						Loop
						
						' The retry may leave the PES connection attached. The next main part's
						' query does not set a connection, so it is reset here by plan group.
						If L_W.PlanGroupNo = 1 Then
							gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
						Else
							gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
						End If
						intNotFound = 0
						intRetry = 0
						
						' The name stored is the Hinmei variable passed to SetHinmeiTanka. Tanka
						' is written as 0 whatever lngTanka holds.
						If strSlaveHinban <> "" Then
							SetHinmeiTanka(strSlaveHinban, lngTanka, Hinmei)
							gcmd.CommandText = "INSERT INTO tblBuzaiK (RoomID,Syu,HinbanB,HinName) values(" & intRoomID & "," & intIPflg & ",'" & Replace(strSlaveHinban, "'", "''") & "','" & Replace(Hinmei, "'", "''") & "')"
							gcmd.ExecuteNonQuery()
							
							gcmd.CommandText = "UPDATE tblBuzaiK SET Syu=" & intIPflg
							gcmd.CommandText &= " ,HinbanB='" & Replace(strSlaveHinban, "'", "''") & "'"
							gcmd.CommandText &= " ,HinName='" & Replace(Hinmei, "'", "''") & "'"
							' intCount is 1 for each main part, so Daisu equals the Daisu read
							' from tblHinAddEstimate.
							gcmd.CommandText &= " ,Daisu=" & intCount * intDaisu
							gcmd.CommandText &= " ,Tanka=0"
							gcmd.CommandText &= " ,Dlen=0"
							gcmd.CommandText &= " ,DlenNeed=0"
							gcmd.CommandText &= " WHERE RoomID=" & intRoomID & " AND Syu=" & intIPflg & " AND HinbanB='" & Replace(strSlaveHinban, "'", "''") & "' AND HinName='" & Replace(Hinmei, "'", "''") & "'"
							On Error Resume Next
							gcmd.ExecuteNonQuery()
							On Error GoTo ErrHandle
						End If
					Loop
				End If
				rdHinban.Close()
			End If
		End If
		
		' A second plan-80 pass for the other joint option, using Syu 41 for optetcFYVB_0 and 42
		' for optetcFYVB_1. It follows the same lookup and fallback as above, without the hood or
		' partner-based choice.
		If L_W.PlanNo = 80 Then
			Dim cmdHinban As System.Data.OleDb.OleDbCommand
			Dim cmdPoint As System.Data.OleDb.OleDbCommand
			Dim rdHinban As System.Data.OleDb.OleDbDataReader
			Dim intAutoZai As Short
			Dim intCount As Short
			Dim intDaisu As Short
			Dim intBuzaiID As Short
			Dim intRoomID As Short
			Dim intIPflg As Short
			Dim lngTanka As Integer
			Dim strMainHinban As String
			Dim strSlaveHinban As String
			
			strMainHinban = ""
			intCount = 0
			strSlaveHinban = ""
			intDaisu = 0
			intRoomID = 0
			intIPflg = 0
			lngTanka = 0
			intAutoZai = 0
			intBuzaiID = 0
			cmdHinban = New System.Data.OleDb.OleDbCommand()
			cmdHinban.Connection = gcnDatabase
			cmdPoint = New System.Data.OleDb.OleDbCommand()
			cmdPoint.Connection = gcnDatabase
			
			If optetcFYVB_0.Checked Then
				intIPflg = 41
			End If
			If optetcFYVB_1.Checked Then
				intIPflg = 42
			End If
			
			' As above, these rows are deleted even when optetcFYVB_2 is selected, in which case
			' none are rebuilt.
			gcmd.CommandText = "delete * from tblBuzaiK WHERE Syu=41"
			gcmd.ExecuteNonQuery()
			gcmd.CommandText = "delete * from tblBuzaiK WHERE Syu=42"
			gcmd.ExecuteNonQuery()
			
			If Not optetcFYVB_2.Checked Then
				If L_W.PlanGroupNo = 1 Then
					gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
				Else
					gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
				End If
				
				cmdHinban.CommandText = "select * from tblHinbanD ORDER BY HontID"
				rdHinban = cmdHinban.ExecuteReader()
				If rdHinban.HasRows Then
					Do While rdHinban.Read()
						strMainHinban = rdHinban("Hinban").ToString()
						intCount = 1
						intRoomID = CIntSafty(rdHinban("HontID").ToString())
						intBuzaiID = CIntSafty(rdHinban("BuzaiID").ToString())
						
						intNotFound = 0
						intRetry = 0
						strSlaveHinban = ""
						intDaisu = 0
						' Same search order as the first pass: plan group with flag, then any flag
						' in the group, then one retry with GroupNo 1 on PES.
						gcmdMstHinAuto.CommandText = "select * from tblHinAddEstimate  WHERE GroupNo=" & L_W.PlanGroupNo & " AND MainPN='" & Replace(strMainHinban, "'", "''") & "' AND IPflg=" & intIPflg & " ORDER BY MainPN"
						Do
							gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader()
							If Not gdbRDMstHinAuto.HasRows Then
								If L_W.PlanGroupNo > 1 Then
									intNotFound = 1
								End If
							Else
								Do While gdbRDMstHinAuto.Read()
									strSlaveHinban = gdbRDMstHinAuto("Hinban_Slave").ToString()
									intDaisu = CIntSafty(gdbRDMstHinAuto("Daisu").ToString())
									Exit Do
								Loop
							End If
							gdbRDMstHinAuto.Close()
							
							If intNotFound = 1 Then
								gcmdMstHinAuto.CommandText = "select * from tblHinAddEstimate  WHERE GroupNo=" & L_W.PlanGroupNo & " AND MainPN='" & Replace(strMainHinban, "'", "''") & "' ORDER BY MainPN"
								gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader()
								If gdbRDMstHinAuto.HasRows Then
									Do While gdbRDMstHinAuto.Read()
										intNotFound = 0
										intRetry = 0
										Exit Do
									Loop
								End If
								gdbRDMstHinAuto.Close()
							End If
							
							If intNotFound = 1 Then
								If intRetry = 0 Then
									intNotFound = 0
									intRetry = 1
									gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
									gcmdMstHinAuto.CommandText = "select * from tblHinAddEstimate  WHERE GroupNo=" & 1 & " AND MainPN='" & Replace(strMainHinban, "'", "''") & "' AND IPflg=" & intIPflg & " ORDER BY MainPN"
								Else
									gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
									intNotFound = 0
									intRetry = 0
									Exit Do
								End If
							Else
								Exit Do
							End If
						Loop
						
						' Restores the plan group's connection before the next main part, for the
						' same reason as in the first pass.
						If L_W.PlanGroupNo = 1 Then
							gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
						Else
							gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
						End If
						intNotFound = 0
						intRetry = 0
						
						' Writes one joint row per main part that found a slave part. HinName is
						' part of the UPDATE key, as in the first pass.
						If strSlaveHinban <> "" Then
							SetHinmeiTanka(strSlaveHinban, lngTanka, Hinmei)
							gcmd.CommandText = "INSERT INTO tblBuzaiK (RoomID,Syu,HinbanB,HinName) values(" & intRoomID & "," & intIPflg & ",'" & Replace(strSlaveHinban, "'", "''") & "','" & Replace(Hinmei, "'", "''") & "')"
							gcmd.ExecuteNonQuery()
							
							gcmd.CommandText = "UPDATE tblBuzaiK SET Syu=" & intIPflg
							gcmd.CommandText &= " ,HinbanB='" & Replace(strSlaveHinban, "'", "''") & "'"
							gcmd.CommandText &= " ,HinName='" & Replace(Hinmei, "'", "''") & "'"
							gcmd.CommandText &= " ,Daisu=" & intCount * intDaisu
							gcmd.CommandText &= " ,Tanka=0"
							gcmd.CommandText &= " ,Dlen=0"
							gcmd.CommandText &= " ,DlenNeed=0"
							gcmd.CommandText &= " WHERE RoomID=" & intRoomID & " AND Syu=" & intIPflg & " AND HinbanB='" & Replace(strSlaveHinban, "'", "''") & "' AND HinName='" & Replace(Hinmei, "'", "''") & "'"
							On Error Resume Next
							gcmd.ExecuteNonQuery()
							On Error GoTo ErrHandle
						End If
					Loop
				End If
				rdHinban.Close()
			End If
		End If
		
		' Converts the options into stored codes. optZai_1 is saved as 3 and optZai_2 as 2. If a
		' group has no option checked, its code stays 0.
		intFYVB = 0
		intZai = 0
		intEtcFYVB = 0
		If optFYVB_0.Checked Then
			intFYVB = 0
		End If
		If optFYVB_1.Checked Then
			intFYVB = 1
		End If
		If optFYVB_1.Checked Then
			intFYVB = 1
		End If
		If optFYVB_2.Checked Then
			intFYVB = 2
		End If
		If optZai_0.Checked Then
			intZai = 0
		End If
		If optZai_1.Checked Then
			intZai = 3
		End If
		If optZai_2.Checked Then
			intZai = 2
		End If
		If chkHood.Checked Then
			intHoodSw = 1
		Else
			intHoodSw = 0
		End If
		If optetcFYVB_0.Checked Then
			intEtcFYVB = 0
		End If
		If optetcFYVB_1.Checked Then
			intEtcFYVB = 1
		End If
		If optetcFYVB_2.Checked Then
			intEtcFYVB = 2
		End If
		
		' Makes sure tblMituSitei has a row before the UPDATE below. If the table is empty, a
		' default row is added and the tax display flag is copied from the tax flag.
		gcmd.CommandText = "select * from tblMituSitei"
		gdbRD = gcmd.ExecuteReader()
		bolExists = gdbRD.HasRows
		gdbRD.Close()
		If Not bolExists Then
			' Clears parameters left on the shared command so none are attached to this INSERT.
			gcmd.Parameters.Clear()
			gcmd.CommandText = "INSERT INTO tblMituSitei (Tugite_FYVB) VALUES (0)"
			gcmd.ExecuteNonQuery()
			If gIni.intTaxFlg = 1 Then
				gIni.intTaxDispFlg = 1
			Else
				gIni.intTaxDispFlg = 0
			End If
		End If
		
		' With no WHERE clause, every row in tblMituSitei receives these option codes.
		gcmd.CommandText = "UPDATE tblMituSitei SET Tugite_FYVB=" & intFYVB & ", Tugite_Zai=" & intZai & ", Tugite_HoodSw=" & intHoodSw & ", etcFYVB=" & intEtcFYVB
		gcmd.ExecuteNonQuery()
		
		' Exit Sub keeps normal completion from running into the error handler.
		DialogResult = System.Windows.Forms.DialogResult.OK
		Close()
		Exit Sub
		
' If ErrMsg returns True, execution continues after the failing statement. Otherwise error
' handling is switched off and the Sub ends without setting DialogResult or closing.
ErrHandle: 
		If ErrMsg(Err.Number, "cmdOK_Click") Then
			On Error GoTo 0
			Resume Next
		End If
		On Error GoTo 0
	End Sub
End Class
