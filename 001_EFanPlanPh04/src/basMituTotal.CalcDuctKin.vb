' Totals the three amount columns over the duct list grid's data rows, from row 2 down, and writes
' each comma-grouped sum into row 1.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module basMituTotal

	
	Public Sub CalcDuctKin()
		Dim i As Short
        Dim lngKin1 As Integer
		Dim lngKin2 As Integer
		Dim lngKin3 As Integer
		
		'DuctList データ行がない場合は RET
        If frmDuctMitu.flexDuctList.Rows.Count = 2 Then Return

        ' Each amount column keeps its own running total, starting at zero.
        lngKin1 = 0
        lngKin2 = 0
        lngKin3 = 0
		
		'データ行ループ
        For i = 2 To frmDuctMitu.flexDuctList.Rows.Count - 1
            '１行目
            If CLngSafty(frmDuctMitu.flexDuctList.Item(i, DuctListTextMatrixIndex.mcintList_Kingaku)) Then
                ' A cell whose converted value is zero fails the If test and is skipped, which
                ' leaves the total unchanged anyway.
                lngKin1 = lngKin1 + CLngSafty(frmDuctMitu.flexDuctList.Item(i, DuctListTextMatrixIndex.mcintList_Kingaku))
            End If
			
			'２行目か判定
            If CLngSafty(frmDuctMitu.flexDuctList.Item(i, DuctListTextMatrixIndex.mcintList_Kingaku2)) Then
                lngKin2 = lngKin2 + CLngSafty(frmDuctMitu.flexDuctList.Item(i, DuctListTextMatrixIndex.mcintList_Kingaku2))
            End If

            '３行目か判定
            If CLngSafty(frmDuctMitu.flexDuctList.Item(i, DuctListTextMatrixIndex.mcintList_Kingaku3)) Then
                lngKin3 = lngKin3 + CLngSafty(frmDuctMitu.flexDuctList.Item(i, DuctListTextMatrixIndex.mcintList_Kingaku3))
            End If
		Next 
		
		'表示
        frmDuctMitu.flexDuctList.Item(1, 7) = Format(lngKin1, "###,##0")
        ' Row 1 holds the totals: the first sum goes to column 7, the others to columns 9 and 11,
        ' e.g. 1234567 shows as 1,234,567.
        frmDuctMitu.flexDuctList.Item(1, 9) = Format(lngKin2, "###,##0")
		frmDuctMitu.flexDuctList.Item(1, 11) = Format(lngKin3, "###,##0")
		
	End Sub
End Module
