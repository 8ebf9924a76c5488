' Works out the required airflow for one row of the flexSelect grid on frmMain. It reads a
' ventilation flag from tblBukken and the row's current rate. When the flag is 1, it steps the
' rate down according to room height. It writes the adjusted rate back to the grid, then
' multiplies the room volume (area times height) by that rate to fill the NeedQ column.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module basReadRoomDataSen

	''' <summary>
	''' Sequential index constants from 0 to 18, one per named field; the procedure below does not
	''' use them.
	''' </summary>
	Public Enum AutoHinCode
        GroupNo = 0
        GroupName = 1
        RecNo = 2
        ButtonNo = 3
        ButtonName = 4
        Code1 = 5
        Limited_flg = 6
        Class_flg = 7
        RoomNo = 8
        OrderNo = 9
        RelationNo = 10
        Action_flg = 11
        Floor_flg = 12
        Judge_flg = 13
        Hinban = 14
        addPN = 15
        Hinban_SA = 16
        flgSW = 17
        chk = 18
    End Enum
	
	''' <summary>
	''' intRow selects the grid row that is read from and written to.
	''' </summary>
	Public Sub CalcNeedQforflexSelect(ByVal intRow As Short)
		Dim intVentChk As Short
		Dim decChoRoomHeight As Decimal
		Dim decChoFullPlanQ As Decimal
		' 結果文字列変換
		Dim Str As String
		Dim decFanQ_Now As Decimal
		Dim decFanQ_Old As Decimal
		Dim decNeedA As Decimal
		Dim decNeedQ As Decimal
		
		gcmd.CommandText = "select * from tblBukken "
		'UPGRADE_WARNING: オブジェクト gdbRD.Read をこの新しい .NET DataReader に設定できません。 詳細は、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="721358A9-D88D-479F-A138-52EC80C55FFF"' をクリックしてください。
		gdbRD = gcmd.ExecuteReader
		' Every row of tblBukken overwrites intVentChk, so only the last row read decides the
		' mode. With no rows, the flag stays 0.
		Do While gdbRD.Read
			'UPGRADE_WARNING: Empty に優先する新しい Null プロパティがあります。 詳細は、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"' をクリックしてください。
			If gdbRD.Item("VentChk").ToString = "" Then
				' An empty VentChk counts as the normal mode, not the height-adjusted one.
				intVentChk = 0
			Else
				Str = gdbRD.Item("VentChk")
				intVentChk = CIntSafty(Str)
			End If
		Loop 
		gdbRD.Close()
		
		'必要容量設定
		decFanQ_Old = frmMain.flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_VentCnt)
		
		' Only a flag value of exactly 1 switches to the height-based rate. Any other value keeps
		' the old rate unchanged.
		If intVentChk = 1 Then
			'与圧の場合は必要通風量を使って再計算する
			decChoRoomHeight = frmMain.flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_RoomHeight)
			' Only old rates of 0.3, 0.5 and 0.7 have height bands. Any other old rate matches no
			' case, so decFanQ_Now keeps its default of 0.
			Select Case decFanQ_Old
				Case 0.3
                    'V/Fタイプの時
                    'UPGRADE_WARNING: Case の 0.3 から変換するときに値が丸められます。 詳細は、'
                    ''ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="42DC59C8-21BC-4E2C-98D0-9896CCDC8DFA"' をクリックしてください。
                    If decChoRoomHeight < 3.5 Then
						' Each band's upper bound is exclusive; for example, a height of exactly
						' 3.5 falls through to 0.2.
						decFanQ_Now = 0.3
					ElseIf decChoRoomHeight < 6.9 Then 
						decFanQ_Now = 0.2
                    ElseIf decChoRoomHeight < 13.8 Then
                        decFanQ_Now = 0.1
                    Else
                        'UPGRADE_WARNING: Case の 0.05 から変換するときに値が丸められます。 詳細は、'
                        ''ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="42DC59C8-21BC-4E2C-98D0-9896CCDC8DFA"' をクリックしてください。
                        decFanQ_Now = 0.05
					End If
					
				Case 0.5
                    'UPGRADE_WARNING: Case の 0.5 から変換するときに値が丸められます。 詳細は、'
                    ''ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="42DC59C8-21BC-4E2C-98D0-9896CCDC8DFA"' をクリックしてください。
                    If decChoRoomHeight < 2.9 Then
						' Example: with an old rate of 0.5 and a height of 3.0, the height is not
						' below 2.9 but is below 3.9, so the rate becomes 0.4.
						decFanQ_Now = 0.5
					ElseIf decChoRoomHeight < 3.9 Then 
						decFanQ_Now = 0.4
					ElseIf decChoRoomHeight < 5.8 Then 
						decFanQ_Now = 0.3
					ElseIf decChoRoomHeight < 11.5 Then 
						decFanQ_Now = 0.2
					Else
						decFanQ_Now = 0.1
					End If
					
				Case 0.7
                    'UPGRADE_WARNING: Case の 0.7 から変換するときに値が丸められます。 詳細は、'
                    ''ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="42DC59C8-21BC-4E2C-98D0-9896CCDC8DFA"' をクリックしてください。
                    If decChoRoomHeight < 2.7 Then
						decFanQ_Now = 0.7
					ElseIf decChoRoomHeight < 3.3 Then 
						decFanQ_Now = 0.6
					ElseIf decChoRoomHeight < 4.1 Then 
						decFanQ_Now = 0.5
					ElseIf decChoRoomHeight < 5.4 Then 
						decFanQ_Now = 0.4
					ElseIf decChoRoomHeight < 8.1 Then 
						decFanQ_Now = 0.3
					ElseIf decChoRoomHeight < 16.1 Then 
						decFanQ_Now = 0.2
					Else
						decFanQ_Now = 0.1
					End If
					
			End Select
		Else
			'通常の必要容量を設定
			decFanQ_Now = decFanQ_Old
		End If
		
		' The adjusted rate is stored in its own column, so the original VentCnt value is left
		' untouched.
		frmMain.flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_VentCntAfter) = decFanQ_Now 
		
		' 結果文字列変換
		Dim decCalcRoomArea As Decimal = CDecSafty(frmMain.flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_RoomArea))
		Dim decChoFullRoomHeight As Decimal = CDecSafty(frmMain.flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_RoomHeight))
		' The volume is rounded through fRound_Cap with argument 0 before the rate is applied.
		decChoFullPlanQ = (decCalcRoomArea * decChoFullRoomHeight)
		decChoFullPlanQ = fRound_Cap(0, decChoFullPlanQ)
		decNeedA = decFanQ_Now
		' Example: an area of 20 and a height of 3.0 give a volume of 60, and a rate of 0.4 gives
		' 24. That result is then rounded with argument 1.
		decNeedQ = decChoFullPlanQ * decNeedA
		decNeedQ = fRound_Cap(1, decNeedQ)
        frmMain.flexSelect.Item(intRow, SelectTextMatrixIndex.gcintSelectIdx_NeedQ) = decNeedQ
		
	End Sub
End Module
