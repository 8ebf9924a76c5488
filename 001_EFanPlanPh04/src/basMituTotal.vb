' Holds module-wide state shared across the estimate code: an OLE DB connection, command and
' reader for the estimate database, small lookup arrays, C1 mode data and a cover record.
' ReadConnData fills a C1FlexGrid from tblConnD through gcmd and gdbRD, not the Est objects
' declared here. While it reads, it raises mintConnID to the largest RoomID seen.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Partial Module basMituTotal

    Public mintFormPtn As Short = 0            'H29.5.20
    Public mintSpecFlg As Short = 0            'H29.9.14

    Public mintDuctCalcSw As Short             '追加(H23.11)
    Public mintOldData As Short                '追加(H23.11)
    Public mintPtnNo As Short                  '追加(H23.11)
    '****** DB関連(End) ******
    Public Const gcstrEst As String = "ESTCalc.mdb" '見積りDBファイル
    Public gcnEstDatabase As New OleDb.OleDbConnection
    Public gcnEstCnStr As String
    Public gcmdEst As New OleDb.OleDbCommand
    Public gdbRDEst As OleDb.OleDbDataReader

    Public intT50(9) As Short
    Public intT100(9) As Short
    Public intT125(9) As Short
    Public intT150(9) As Short
    Public intT75(9) As Short
    Public intT200(9) As Short
    Public intT250(9) As Short
    Public intT300(9) As Short

    Public tblCon_S(7) As Short
    Public tblCon_N(7) As Short
    Public tblCon_N2(7) As Short

    Public mintFDType As Short

    Public D_C1() As D_C1_DATA     'C1モード選択データ
    Public D_Opt() As D_OPT_DATA   'C1オプションデータ
    Public H_D As Hyousi_DATA      '表紙データ
    Public intLEnd As Short        'C1Flex Row
    Public mintConnID As Short


    ''' <summary>
    ''' Returns True after every row has been read, or False once the error handler has run.
    ''' </summary>
    Function ReadConnData(ByRef objTarget As C1FlexGrid) As Boolean

        On Error GoTo Err_Renamed
        ReadConnData = False

        Dim strSQL As String
        Dim intRow As Short
        Dim vntBuffer As String

        ' Cuts the grid back to header row 0, so data rows begin at 1.
        objTarget.Rows.Count = 1
        intRow = 1

        strSQL = "select * from tblConnD order by BuzaiID_1,BuzaiID_2"
        gcmd.CommandText = strSQL
        gdbRD = gcmd.ExecuteReader()
        While gdbRD.Read()

            vntBuffer = gdbRD("BuzaiID_2").ToString
            ' Only rows whose BuzaiID_2 converts to zero are kept.
            If CLngSafty(vntBuffer) <> 0 Then GoTo NextRead
            ' A row without a RoomID is dropped when Dsize, Dlen and Dpos are all zero; with Dsize
            ' 0, Dlen 0 and Dpos 5 it is kept.
            If IsDBNull(gdbRD("RoomID")) Then
                vntBuffer = gdbRD("Dsize").ToString
                If CSngSafty(vntBuffer) = 0 And CSngSafty(gdbRD("Dlen").ToString) = 0 And CLngSafty(gdbRD("Dpos").ToString) = 0 Then GoTo NextRead
            End If

            objTarget.Rows.Add()
            objTarget(intRow, 0) = CLngSafty(gdbRD("BuzaiID_1").ToString)
            objTarget(intRow, 1) = CLngSafty(gdbRD("BuzaiID_2").ToString)
            objTarget(intRow, 2) = CSngSafty(gdbRD("Dsize").ToString)
            objTarget(intRow, 3) = CSngSafty(gdbRD("Dlen").ToString)
            objTarget(intRow, 4) = CLngSafty(gdbRD("Dpos").ToString)
            objTarget(intRow, 5) = gdbRD("FloorName").ToString
            objTarget(intRow, 6) = gdbRD("RoomName").ToString
            objTarget(intRow, 7) = CLngSafty(gdbRD("RoomID").ToString)
            objTarget(intRow, 8) = gdbRD("Dsyu").ToString
            ' mintConnID is never reset here, so its maximum carries over between calls.
            If mintConnID < CIntSafty(gdbRD("RoomID").ToString) Then
                mintConnID = CIntSafty(gdbRD("RoomID").ToString)
            End If
            ' The counter advances only for added rows, so it stays equal to the index of the next
            ' new grid row.
            intRow = intRow + 1
NextRead:
        End While
        gdbRD.Close()

        ReadConnData = True
        On Error GoTo 0
        Exit Function

' Reached on any error; the result stays False.
Err_Renamed:
        Call subErrMeassage("ReadConnData") 'H30.12.20 ダクト、配管分割代入     'Add H23.6 Err.Descriptionを省略 MCD-01766 付帯データ修正不具合
    End Function

End Module
