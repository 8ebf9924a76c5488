' Looks up product numbers in the master product table. ChkMstHin decides whether a product can be
' estimated and returns its name and current price through its ByRef arguments. getOEM_Kbn reads a
' single column for a product. Both share the global command and reader gcmdMst/gdbRDMst, so each
' closes the reader before the next query can run.
Option Strict Off
Option Explicit On


Module basSub03
    Private Declare Function ImmGetContext Lib "imm32.dll" (ByVal hwnd As Integer) As Integer
    Private Declare Function ImmReleaseContext Lib "imm32.dll" (ByVal hwnd As Integer, ByVal hIMC As Integer) As Integer
    Private Declare Function ImmSetOpenStatus Lib "imm32.dll" (ByVal hIMC As Integer, ByVal fOpen As Integer) As Integer

    ''' <summary>
    ''' Column positions in the estimate grid, numbered from 0 in declaration order; dummy takes the
    ''' next value, 22, one past mcintMituIdx_PAC_Flg.
    ''' </summary>
    Public Enum MituTextMatrixIndex
        mcintMituIdx_No = 0
        mcintMituIdx_BaseName
        mcintMituIdx_Keitou
        mcintMituIdx_Hinban
        mcintMituIdx_HinName
        mcintMituIdx_DaisuFlg
        mcintMituIdx_Daisu
        mcintMituIdx_Tanka
        mcintMituIdx_Kingaku
        mcintMituIdx_Bikou
        mcintMituIdx_RoomID
        mcintMituIdx_RoomIDSub
        mcintMituIdx_Floor
        mcintMituIdx_FloorCode
        mcintMituIdx_RecSyu
        mcintMituIdx_SeqNumber
        mcintMituIdx_Syu
        mcintMituIdx_DaisuBak
        mcintMituIdx_Mst
        mcintMituIdx_KikiType
        mcintMituIdx_Out_Flg
        mcintMituIdx_PAC_Flg

        dummy
    End Enum

    ''' <summary>
    ''' Returns 1 only when a matching row exists, is not flagged NoEstimate = 1, and getMescNew
    ''' does not return 1; strHinmei and lngTanka are written only in the eligible case, so
    ''' otherwise callers keep their old values.
    ''' </summary>
    Public Function ChkMstHin(ByRef strHinban As String, ByRef strHinmei As String, ByRef lngTanka As Integer) As Short

        '返り値 0:未登録、1:登録有り
        ChkMstHin = 0

        Call OpenMstDB()
        ' Single quotes are doubled so that a product number such as A'1 stays inside the SQL
        ' string literal.
        gcmdMst.CommandText = "select * from mstHin0New WHERE Hinban ='" & Replace(strHinban, "'", "''") & "' Order By hinban"

        '登録確認
        gdbRDMst = gcmdMst.ExecuteReader
        If gdbRDMst.HasRows = True Then
            ' With several matching rows the flag is set again for each row, so the last row read
            ' decides the result.
            Do While gdbRDMst.Read
                ChkMstHin = 1
                If gIni.intEcoMode = 0 Then
                    '省エネ表示
                End If

                '第17次空調（見積もり可否）を参照する
                If CIntSafty(gdbRDMst("NoEstimate").ToString) = 1 Then
                    '見積対象外
                    ChkMstHin = 0
                End If

                '対象になるならば
                If ChkMstHin = 1 Then
                    ' The name comes from the row, and the final price comes from GetTanka for the
                    ' row's Hinban, replacing the Tanka1 value.
                    strHinmei = Trim(gdbRDMst("Hinmei").ToString)
                    lngTanka = CLngSafty(gdbRDMst("Tanka1").ToString)
                    '現在の価格を取得する
                    lngTanka = GetTanka(gdbRDMst("Hinban").ToString)
                End If
            Loop
        End If

        ' クローズ処理（ここでSETを開くことが出来る）
        gdbRDMst.Close()

        ' オートCADデータベース調査
        Call OpenAutoPESDB()

        ' オートアイテムデータベース調査
        Call OpenAutoSPDB()

        Dim intRtn As Short = 0
        ' A result of 1 from getMescNew for the current plan group turns a positive master lookup
        ' back into 0.
        intRtn = getMescNew(strHinban, L_W.PlanGroupNo)
        If intRtn = 1 Then
            ChkMstHin = 0
        End If

    End Function

    ''' <summary>
    ''' Returns OEM_Kbn from the first matching row, or an empty string when none exists; it does
    ''' not call OpenMstDB, so gcmdMst must already be prepared.
    ''' </summary>
    Public Function getOEM_Kbn(ByVal strHinban As String) As String
        getOEM_Kbn = ""
        gcmdMst.CommandText = "select * from mstHin0New WHERE Hinban ='" & Replace(strHinban, "'", "''") & "' Order By hinban"

        gdbRDMst = gcmdMst.ExecuteReader

        '登録確認
        If gdbRDMst.HasRows = True Then
            Do While gdbRDMst.Read
                getOEM_Kbn = Trim(gdbRDMst("OEM_Kbn").ToString)
                Exit Do
            Loop
        End If

        gdbRDMst.Close() ' クローズ処理（ここでSETを開くことが出来る）

    End Function
End Module
