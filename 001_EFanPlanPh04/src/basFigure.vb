' Fills form controls and output values for a product's fan notches, colours, duct types and power
' figures by querying Access master tables, and opens two auto-selection master databases when
' their files exist. Most lookups share the command gcmdMst and the reader gdbRDMst: SetMstCommand
' loads the SQL and positional parameters, the caller runs the reader, then closes it and clears
' the parameters before the next query, so these methods must run one at a time. Get_Q_HinS1New
' drives the notch path. It calls GetNotch_Calc_Setting, SetNotch and SetNotchOnOff to fill the
' notch combo and on/off list on frmMain, then loads per-notch airflow values. setDuctSyurui needs
' OpenAutoPESDB or OpenAutoSPDB to have opened the matching connection first. SetFloorID_80
' rewrites floor numbers and names in tblBuzaiD and tblHinbanK through gcmd and gcnDatabase.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Module basFigure
	
    '加工図設定用変数
    Public Const gcstrMstHinAutoPES As String = "MstHinAutoPES.mdb" '自動選定用マスタファイル名
    ''' <summary>
    ''' Holds the PES connection string once OpenAutoPESDB has built it, and is set to an empty
    ''' string when the file is missing or the open fails, so an empty value marks the database as
    ''' unavailable.
    ''' </summary>
    Public gcnMstHinAutoPESCnStr As String        '自動選定用マスタデータベース接続文字列
    ''' <summary>
    ''' Single shared connection reused across calls; OpenAutoPESDB opens it only while it is
    ''' closed, and setDuctSyurui attaches gcmdMstHinAuto to it for plan group 1.
    ''' </summary>
    Public gcnMstHinAutoPESDatabase As New OleDbConnection '自動選定用マスタデータベース
    ''' <summary>
    ''' Shared command for both auto-selection databases; setDuctSyurui switches its Connection
    ''' between the PES and SP connections before each query.
    ''' </summary>
    Public gcmdMstHinAuto As New OleDbCommand   '自動選定用マスタコマンドオブジェクト
    ''' <summary>
    ''' Reader filled by gcmdMstHinAuto; it must be closed before the command runs again on the same
    ''' connection.
    ''' </summary>
    Public gdbRDMstHinAuto As OleDbDataReader     '自動選定用マスタレコードセット

    Public Const gcstrMstHinAutoSP As String = "MstHinAutoSP.mdb" '自動選定用マスタファイル名ESU
    ''' <summary>
    ''' Same role as the PES string: filled by OpenAutoSPDB, emptied when the SP file is missing or
    ''' cannot be opened.
    ''' </summary>
    Public gcnMstHinAutoSPCnStr As String        '自動選定用マスタデータベース接続文字列ESU
    Public Const gcintDisplayListMax As Short = 100
    ''' <summary>
    ''' Connection used by setDuctSyurui for any plan group other than 1.
    ''' </summary>
    Public gcnMstHinAutoSPDatabase As New OleDbConnection '自動選定用マスタデータベースESU

    ''' <summary>
    ''' Opens the PES auto-selection master from the folder in gIni.strMstaFolder, and does nothing
    ''' more when the file is absent or the connection is already open; call it before setDuctSyurui
    ''' with group 1.
    ''' </summary>
    Public Sub OpenAutoPESDB()

        Dim error_renamed As Exception
        Dim cn As OleDbConnection

        ' A missing file is not an error: the string is cleared and the connection stays closed.
        If My.Computer.FileSystem.FileExists(gIni.strMstaFolder & "\" & gcstrMstHinAutoPES) = False Then
            gcnMstHinAutoPESCnStr = "" 'データベース接続文字列
            Exit Sub
        End If

        ' Checking the state first matters because a ConnectionString cannot be assigned while the
        ' connection is open, and it makes repeated calls harmless.
        If gcnMstHinAutoPESDatabase.State = ConnectionState.Closed Then
            gcnMstHinAutoPESCnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strMstaFolder & "\" & gcstrMstHinAutoPES & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            ' cn is only a local alias of the shared connection; setting it to Nothing afterwards
            ' leaves the shared connection open.
            cn = gcnMstHinAutoPESDatabase
            cn.ConnectionString = gcnMstHinAutoPESCnStr 'データベース接続文字列を設定
            Try
                cn.Open() 'データベースを開く
            Catch error_renamed
                ' The exception text is compared with the provider's Japanese wrong-password
                ' message. In that case the message is shown with the file name and End stops the
                ' whole application; any other failure just clears the string and returns with the
                ' connection closed.
                If error_renamed.Message = "パスワードが正しくありません。" Then
                    MsgBox(error_renamed.Message & vbCrLf & "  " & gcstrMstHinAutoPES)
                    End
                Else
                    gcnMstHinAutoPESCnStr = "" 'データベース接続文字列
                    Exit Sub
                End If
            End Try
            cn = Nothing
        End If

    End Sub

    'MstHinAutoSPデータベース開く  **ESU
    Public Sub OpenAutoSPDB()

        ' OpenAutoSPDB follows the same steps as OpenAutoPESDB for the SP master file and its own
        ' string and connection, including ending the application on the wrong-password message.
        Dim error_renamed As Exception
        Dim cn As OleDbConnection

        If My.Computer.FileSystem.FileExists(gIni.strMstaFolder & "\" & gcstrMstHinAutoSP) = False Then
            gcnMstHinAutoSPCnStr = "" 'データベース接続文字列
            Exit Sub
        End If

        If gcnMstHinAutoSPDatabase.State = ConnectionState.Closed Then
            gcnMstHinAutoSPCnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strMstaFolder & "\" & gcstrMstHinAutoSP & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            cn = gcnMstHinAutoSPDatabase
            cn.ConnectionString = gcnMstHinAutoSPCnStr 'データベース接続文字列を設定
            Try
                cn.Open() 'データベースを開く
            Catch error_renamed
                If error_renamed.Message = "パスワードが正しくありません。" Then
                    MsgBox(error_renamed.Message & vbCrLf & "  " & gcstrMstHinAutoSP)
                    End
                Else
                    gcnMstHinAutoSPCnStr = "" 'データベース接続文字列
                    Exit Sub
                End If
            End Try
            cn = Nothing
        End If

    End Sub

    Private Sub SetMstCommand(ByVal strSql As String, ByVal ParamArray values() As String)
        Dim p As Integer
        gcmdMst.Parameters.Clear()
        gcmdMst.CommandText = strSql
        For p = 0 To values.Length - 1
            gcmdMst.Parameters.AddWithValue("@p" & CStr(p), If(values(p), ""))
        Next p
    End Sub

    ''' <summary>
    ''' Adds to cboNotch the notch labels stored in columns a1 to a16 of the first tbl_notch row
    ''' whose id equals intNotchType. It does not clear the combo, so callers clear it first, and it
    ''' selects the first entry only when at least one label was added.
    ''' </summary>
    Public Sub SetNotch(ByVal intNotchType As Short, ByVal cboNotch As System.Windows.Forms.ComboBox)

        Dim i As Short
        Dim strNotchNo As String

        ' The id is placed in the SQL text, so this query uses no parameters.
        gcmdMst.CommandText = "select * from tbl_notch WHERE id=" & CStr(intNotchType)
        gdbRDMst = gcmdMst.ExecuteReader()
        ' Although written as a loop, the trailing Exit Do means only the first row is read.
        ' Within it, columns are taken in order a1, a2 and so on, and the first null column ends
        ' the list, so later columns are ignored even if filled.
        Do While gdbRDMst.Read()
            If Not IsDBNull(gdbRDMst("a1")) Then
                strNotchNo = gdbRDMst("a1")
                ' When AnsiLeftB reports 50Hz as the first four units, AnsiRightB keeps the
                ' remaining AnsiLenB minus four units, dropping that leading marker.
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If
                ' A (50Hz) suffix is cut off: for 3(50Hz), InStr returns 2 and Left keeps one
                ' character, giving 3.
                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                ' i counts added labels only to decide the initial selection at the end.
                i = i + 1
            Else
                Exit Do
            End If
            ' Columns a2 to a16 repeat the same prefix and suffix cleanup as a1, in order.
            If Not IsDBNull(gdbRDMst("a2")) Then
                strNotchNo = gdbRDMst("a2")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a3")) Then
                strNotchNo = gdbRDMst("a3")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a4")) Then
                strNotchNo = gdbRDMst("a4")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a5")) Then
                strNotchNo = gdbRDMst("a5")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a6")) Then
                strNotchNo = gdbRDMst("a6")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a7")) Then
                strNotchNo = gdbRDMst("a7")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a8")) Then
                strNotchNo = gdbRDMst("a8")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a9")) Then
                strNotchNo = gdbRDMst("a9")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a10")) Then
                strNotchNo = gdbRDMst("a10")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a11")) Then
                strNotchNo = gdbRDMst("a11")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a12")) Then
                strNotchNo = gdbRDMst("a12")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a13")) Then
                strNotchNo = gdbRDMst("a13")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a14")) Then
                strNotchNo = gdbRDMst("a14")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a15")) Then
                strNotchNo = gdbRDMst("a15")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("a16")) Then
                strNotchNo = gdbRDMst("a16")
                If AnsiLeftB(strNotchNo, 4) = "50Hz" Then
                    strNotchNo = AnsiRightB(strNotchNo, AnsiLenB(strNotchNo) - 4)
                End If

                If InStr(strNotchNo, "(50Hz)") > 0 Then
                    strNotchNo = Left(strNotchNo, InStr(strNotchNo, "(50Hz)") - 1)
                End If
                cboNotch.Items.Add(strNotchNo)
                i = i + 1
            Else
                Exit Do
            End If
            ' Stop after the first row; no column beyond a16 is read.
            Exit Do 'a17,18、19、20
        Loop

        gdbRDMst.Close()
        ' With no label added the combo is left without a selection, because SelectedIndex 0 on an
        ' empty list would throw.
        If i > 0 Then
            cboNotch.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Fills lstNotchOnOff with the notch numbers switched on for a product. intMode 0 reads
    ''' tbl_NotchJoji columns Joji_1, Joji_2 and so on; any other mode reads tbl_NotchKyokusho
    ''' columns Kyokusyo1, Kyokusyo2 and so on. The list is not cleared here.
    ''' </summary>
    Public Sub SetNotchOnOff(ByVal strHinban As String, ByVal intMode As Short, ByVal lstNotchOnOff As System.Windows.Forms.ListBox)

        Dim i As Short
        Dim strOnOff, strNotchOnOff, strPN_D, strAddPN As String
        Dim tblPN(-1) As String
        'mode 0:除湿K=1、設計建値=G 1:局所給気=1 tbl_NotchJOJI 

        strPN_D = GetMainPN_D(strHinban)
        ' This loop runs the query at most twice. The first pass uses the GetMainPN_D value. The
        ' retry with the trimmed product number happens only when that finds no rows, Get_addPN
        ' returns a non-empty value and the key differs from the trimmed number. On the second
        ' pass the keys match, so the loop exits even if nothing was found.
        Do While True
            If intMode = 0 Then
                SetMstCommand("select * from tbl_NotchJoji WHERE PN=?", strPN_D) 'notch_NotchJoji マスタ検索
                strNotchOnOff = "Joji_"
            Else
                SetMstCommand("select * from tbl_NotchKyokusho WHERE PN=?", strPN_D) 'notch_NotchKyokusho マスタ検索
                strNotchOnOff = "Kyokusyo"
            End If
            ' Column numbering starts at 1, so the first column read is Joji_1 or Kyokusyo1.
            i = 1
            gdbRDMst = gcmdMst.ExecuteReader()
            If gdbRDMst.HasRows = True Then
                Exit Do
            End If
            strAddPN = Get_addPN(strHinban)

            If strAddPN <> "" Then
                If strPN_D <> Trim(strHinban) Then
                    ' The empty reader is closed before gdbRDMst is reassigned for the retry.
                    gdbRDMst.Close()
                    strPN_D = Trim(strHinban)
                    Continue Do
                End If
            End If

            Exit Do
        Loop

        ' Only the first row is read. Values come from consecutive columns until a null column or
        ' a value of 0, so with Joji_1 = 1, Joji_2 = 3 and Joji_3 = 0 the list receives 1 and 3;
        ' at most 16 columns are checked.
        Do While gdbRDMst.Read()
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            ' The remaining blocks repeat this check as i advances to the next column.
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            If IsDBNull(gdbRDMst(strNotchOnOff & i)) = False Then
                strOnOff = gdbRDMst(strNotchOnOff & i)
                If strOnOff = "0" Then
                    Exit Do
                End If
                lstNotchOnOff.Items.Add(strOnOff)
                i = i + 1
            Else
                Exit Do
            End If
            Exit Do 'a17,18、19、20
        Loop
        ' Closing the reader and clearing parameters leaves gcmdMst ready for the next lookup.
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

    End Sub


    'U-0628 Start
    Public Sub SetColor(ByVal strHinban As String, ByVal cboColor As System.Windows.Forms.ComboBox)

        ' SetColor fills cboColor with the colour variants of strHinban and selects the one named
        ' on its base row. A MstHinS0New row with CRType chooses the CR path (mode 1); failing
        ' that, a row with LVType chooses the LV path (mode 2). Rows with neither are skipped, and
        ' the first qualifying row wins.
        Dim intCRMainPN, i As Short
        Dim strType As String
        Dim strName As String

        strType = ""
        cboColor.Items.Clear()
        intCRMainPN = 0
        strName = ""
        SetMstCommand("select * from MstHinS0New WHERE MainPN=? Order by MainPN", strHinban)
        gdbRDMst = gcmdMst.ExecuteReader()
        Do While gdbRDMst.Read()
            If Not IsDBNull(gdbRDMst("CRType")) Then
                strType = gdbRDMst("CRType")
                strName = gdbRDMst("CRName").ToString
                intCRMainPN = 1
                Exit Do
            End If
            If Not IsDBNull(gdbRDMst("LVType")) Then
                strType = gdbRDMst("LVType")
                strName = gdbRDMst("LVMainPN").ToString
                intCRMainPN = 2
                Exit Do
            End If
        Loop

        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()


        ' When no row gave a type, the combo is left empty and nothing is selected.
        If Trim(strType) = "" Then
            '基準仕様にあたっていない
            Exit Sub
        End If
        'カラーリスト取得
        i = 0
        ' CR path: every MstHinS7 row with the same CRType contributes its CRMainPN, and i counts
        ' them.
        If intCRMainPN = 1 Then
            SetMstCommand("select * from MstHinS7 WHERE CRType=? Order by CRType", strType)
            gdbRDMst = gcmdMst.ExecuteReader()

            Do While gdbRDMst.Read()
                cboColor.Items.Add(gdbRDMst("CRMainPN").ToString)
                i = i + 1
            Loop

            gdbRDMst.Close()
            gcmdMst.Parameters.Clear()
        End If

        'ESEカラー空日月スペシャル用追加U-0628
        If intCRMainPN = 2 Then 'ESE K Sを追加
            Dim strHinban1 As String = ""
            ' LV path: first gather the Hinban values of the MstHinS4LNew rows sharing the LVType,
            ' skipping nulls.
            SetMstCommand("select * from MstHinS4LNew WHERE LVType=? Order by LVType", strType)
            gdbRDMst = gcmdMst.ExecuteReader()
            Do While gdbRDMst.Read()
                If IsDBNull(gdbRDMst("Hinban")) = False Then
                    cboColor.Items.Add(gdbRDMst("Hinban"))
                    i = i + 1
                End If
            Loop
            gdbRDMst.Close()
            gcmdMst.Parameters.Clear()

            'Hinban→MainPN
            For i = 0 To cboColor.Items.Count - 1
                ' Each gathered product number is then looked up in MstHinS4 by LVHinban and
                ' replaced in place by the first row's LVMainPN. Items with no match or a null
                ' LVMainPN keep their product number, so positions never shift.
                SetMstCommand("select * from MstHinS4 WHERE LVHinban=? Order by LVHinban", CStr(cboColor.Items(i)))
                gdbRDMst = gcmdMst.ExecuteReader()

                Do While gdbRDMst.Read()
                    If IsDBNull(gdbRDMst("LVMainPN")) = False Then
                        cboColor.Items(i) = gdbRDMst("LVMainPN")
                    End If
                    Exit Do
                Loop
                gdbRDMst.Close()
                gcmdMst.Parameters.Clear()

            Next i
        End If

        ' After the For loop in the LV path, i equals the item count, so in both paths i is above
        ' zero exactly when the combo has items.
        If i > 0 Then
            cboColor.SelectedIndex = 0
        End If
        ' The entry equal to the base row's name overrides the default first selection; for
        ' example, if strName matches item 2, SelectedIndex becomes 2.
        For i = 0 To cboColor.Items.Count - 1
            If cboColor.Items(i) = strName Then
                cboColor.SelectedIndex = i
                Exit Sub
            End If
        Next i
    End Sub
    'U-0628 End

    Public Sub SetCodeFigureforList(ByRef strSyu As String, ByRef strField As String, ByRef objTarget As System.Windows.Forms.ListBox)
        ' SetCodeFigureforList clears the list, then adds in RecNo order the strField value of
        ' each CodeIndexD row whose Code1 is strSyu. When gIni.intEcoMode is 0, rows whose MESC
        ' converts to 1 through CIntSafty are skipped.
        Dim strMESC As String
        OpenMstDB()
        objTarget.Items.Clear()
        SetMstCommand("select * from CodeIndexD WHERE Code1=? ORDER BY RecNo", strSyu) 'コード設定マスタ検索
        gdbRDMst = gcmdMst.ExecuteReader()
        Do While gdbRDMst.Read()
            If gIni.intEcoMode = 0 Then
                strMESC = gdbRDMst("MESC")
                If CIntSafty(strMESC) = 1 Then Continue Do
            End If
            ' The combo version applies the same query and filter, so a list and a combo filled
            ' from the same strSyu hold matching rows at the same indices, which setDuctSyurui
            ' depends on.
            objTarget.Items.Add(gdbRDMst(strField).ToString)
        Loop
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

    End Sub


    ''' <summary>
    ''' Same query and MESC filter as SetCodeFigureforList, filling a combo box instead.
    ''' </summary>
    Public Sub SetCodeFigureforCombo(ByRef strSyu As String, ByRef strField As String, ByRef objTarget As System.Windows.Forms.ComboBox)
        Dim strMESC As String
        OpenMstDB()
        objTarget.Items.Clear()
        SetMstCommand("select * from CodeIndexD WHERE Code1=? ORDER BY RecNo", strSyu) 'コード設定マスタ検索
        gdbRDMst = gcmdMst.ExecuteReader()
        Do While gdbRDMst.Read()
            If gIni.intEcoMode = 0 Then
                strMESC = gdbRDMst("MESC")
                If CIntSafty(strMESC) = 1 Then Continue Do
            End If
            objTarget.Items.Add(gdbRDMst(strField).ToString)
        Loop
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()
    End Sub
    ''' <summary>
    ''' Returns the trimmed Name of the CodeIndexD row with the given Code1 and Code2, skipping MESC
    ''' 1 rows when gIni.intEcoMode is 0. It uses its own command on gcnMstDatabase instead of
    ''' gcmdMst, leaving the shared command and gdbRDMst untouched. If several rows qualify, the
    ''' last one read wins; an empty string comes back when none does.
    ''' </summary>
    Public Function SetCodeFiguretoName(ByRef strSyu As String, ByRef strCode As String) As String
        Dim strName, strMESC As String
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        strName = ""
        OpenMstDB()

        cmd = New OleDbCommand
        cmd.Connection = gcnMstDatabase

        cmd.CommandText = "select * from CodeIndexD WHERE Code1=? AND Code2=? ORDER BY RecNo" 'コード設定マスタ検索
        ' Parameters are bound by position, so Code1 must be added before Code2 to match the order
        ' of the question marks.
        cmd.Parameters.AddWithValue("@Code1", If(strSyu, ""))
        cmd.Parameters.AddWithValue("@Code2", If(strCode, ""))
        rd = cmd.ExecuteReader()

        Do While rd.Read()
            If gIni.intEcoMode = 0 Then
                strMESC = rd("MESC")
                If CIntSafty(strMESC) = 1 Then Continue Do
            End If
            strName = Trim(rd("Name"))
        Loop
        rd.Close()
        SetCodeFiguretoName = strName
    End Function
    ''' <summary>
    ''' Reverse of SetCodeFiguretoName: returns the trimmed Code2 for a Code1 and Name, with the
    ''' same MESC filter, the same last-row-wins rule and an empty result when nothing matches.
    ''' </summary>
    Public Function SetCodeFiguretoCode2(ByRef strSyu As String, ByRef strName As String) As String
        Dim strCode2, strMESC As String
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        strCode2 = ""
        OpenMstDB()

        cmd = New OleDbCommand
        cmd.Connection = gcnMstDatabase

        cmd.CommandText = "select * from CodeIndexD WHERE Code1=? AND Name=? ORDER BY RecNo" 'コード設定マスタ検索
        cmd.Parameters.AddWithValue("@Code1", If(strSyu, ""))
        cmd.Parameters.AddWithValue("@Name", If(strName, ""))
        rd = cmd.ExecuteReader()

        Do While rd.Read()
            If gIni.intEcoMode = 0 Then
                strMESC = rd("MESC")
                If CIntSafty(strMESC) = 1 Then Continue Do
            End If
            strCode2 = Trim(rd("Code2"))
        Loop
        rd.Close()
        SetCodeFiguretoCode2 = strCode2
    End Function

    ''' <summary>
    ''' Looks up a product's power use and sensible heat for one notch and airflow direction, then
    ''' turns the power into a running cost. sngRun and sngRunCost are reset to 0 first;
    ''' sngSensibleHeat keeps the caller's value (100 when omitted) unless a matching MstHinSPEC row
    ''' is found. Every path that completes returns True, so the result does not show whether a row
    ''' matched; a zero sngRun does.
    ''' </summary>
    Public Function GetPow_MstHinSPEC(ByVal strHinban As String, ByVal intNotch As Short, ByVal strRASA As String, ByVal intGrille As Short, ByRef sngRun As Single, ByRef sngRunCost As Integer, Optional ByRef sngSensibleHeat As Single = 100) As Boolean 'sngSensibleHeat(顕熱) 2014/08/22      'Add 2017/10/24
        Dim sngElectricity As Single
        Dim intKikiFlg As Integer
        Dim strHinping, strMESC As String
        Dim strPN_D As String
        Dim strMainPN As String
        Dim strWork() As String
        Dim i As Short
        Dim ii As Short
        Dim i_Res As String
        strHinping = ""
        ReDim strWork(-1)
        ii = 0
        GetPow_MstHinSPEC = False
        sngRun = 0
        sngRunCost = 0

        ' Two different keys are used: the GetMainPN_D value selects the MstHinSPEC row, while the
        ' GetMainPN value selects the tbl_Hontai row that supplies the grille code.
        strPN_D = GetMainPN_D(strHinban)
        intKikiFlg = GetKikiFlg_N(strHinban) '初期状態ID取得
        strMainPN = GetMainPN(strHinban) '基準仕様


        ' For plan number 80 the grille is not looked up, and the caller's intGrille is used as
        ' passed.
        If L_W.PlanNo = 80 Then '地下用 現状なし 20140730

        Else
            'グリル記号取得
            SetMstCommand("select * from tbl_Hontai WHERE MainPN=?", strMainPN) 'tbl_Hontai マスタ検索
            gdbRDMst = gcmdMst.ExecuteReader()
            Do While gdbRDMst.Read()
                ' The first tbl_Hontai row replaces intGrille, a by-value parameter, so the
                ' caller's variable is not changed. A grille code of 999 switches to the RA_Max
                ' column of the same row.
                i_Res = gdbRDMst("grille").ToString
                intGrille = CIntSafty(i_Res)
                If intGrille = 999 Then             'Delete intGrillekikaku → intGrilleはリノベで使わない
                    i_Res = gdbRDMst("RA_Max").ToString
                    intGrille = CIntSafty(i_Res)    'Add 2013/11/28
                End If
                Exit Do
            Loop
            gdbRDMst.Close()
            gcmdMst.Parameters.Clear()
        End If

        ' An empty direction is derived from GetInOut applied to the GetKikiFlg_N value: a result
        ' of 1 gives SA, anything else EA.
        If strRASA = "" Then '空日月スペシャルの場合Wind設定していない
            'キー情報取得
            intKikiFlg = GetInOut(intKikiFlg) '指定なしコード全体推定
            If intKikiFlg = 1 Then
                strRASA = "SA"
            Else
                strRASA = "EA"
            End If
        End If
        ' MainPN and wind go in as positional parameters in that order, while notch and grille are
        ' written into the SQL text.
        SetMstCommand("select * from MstHinSPEC WHERE MainPN = ? AND wind = ? AND notch =" & CStr(intNotch) & " AND grille =" & CStr(intGrille) & " order by MainPN,notch", strPN_D, strRASA)
        gdbRDMst = gcmdMst.ExecuteReader()
        If gdbRDMst.HasRows = True Then
            ' Only the first matching row is used. L_W.Hz of 50 picks the 50 columns and any other
            ' value the 60 columns. A null power value leaves sngRun at 0, while sensible heat
            ' always goes through CSngSafty.
            Do While gdbRDMst.Read()
                'ミニショーケースと小型冷蔵ショーケース以外(50/60Hz)

                If L_W.Hz = 50 Then
                    If Not IsDBNull(gdbRDMst("PowerConsumption50")) Then
                        sngRun = gdbRDMst("PowerConsumption50")
                    End If
                    sngSensibleHeat = CSngSafty(gdbRDMst("SensibleHeat50").ToString)
                Else
                    If Not IsDBNull(gdbRDMst("PowerConsumption60")) Then
                        sngRun = gdbRDMst("PowerConsumption60")
                    End If
                    sngSensibleHeat = CSngSafty(gdbRDMst("SensibleHeat60").ToString)
                End If
                Exit Do
            Loop
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()
        '***運転時電力量金額
        sngElectricity = gIni.sngRunCost  '(20日x24hr=480)×1.5=720
        ' sngRun is divided by 1000, multiplied by 720 and by the unit cost gIni.sngRunCost, then
        ' rounded by CInt: with sngRun 40 and a unit cost of 27, 0.04 × 720 × 27 = 777.6, giving
        ' 778.
        sngRunCost = CInt(sngRun / 1000 * 720 * sngElectricity)


        GetPow_MstHinSPEC = True
    End Function

    ''************************************************************************************************
    Public Function GetNotch_Calc_Setting(ByVal strHinban As String, ByRef intNotch As Short, ByRef intNotchType As Short) As Short
        ' GetNotch_Calc_Setting reads notch, notchtype and grille from the first tbl_Hontai row
        ' for the GetMainPN value. notch and notchtype come back through the ByRef arguments and
        ' grille is the return value; each stays 0 when no row exists or its column is null.
        Dim intGrille As Short
        Dim strHinping As String
        Dim strPN_D As String
        Dim strMainPN As String
        Dim strWork() As String
        Dim ii As Short
        strHinping = ""
        ReDim strWork(-1)
        ii = 0
        strMainPN = GetMainPN(strHinban) '基準仕様
        GetNotch_Calc_Setting = 0   'Add 2013/12/04
        intNotch = 0
        intNotchType = 0
        intGrille = 0
        strPN_D = GetMainPN_D(strHinban)

        SetMstCommand("select * from tbl_Hontai WHERE MainPN =? Order by MainPN", strMainPN)
        gdbRDMst = gcmdMst.ExecuteReader()
        If gdbRDMst.HasRows = True Then
            Do While gdbRDMst.Read()
                If Not IsDBNull(gdbRDMst("notch")) Then
                    intNotch = gdbRDMst("notch")
                End If
                If Not IsDBNull(gdbRDMst("notchtype")) Then
                    intNotchType = gdbRDMst("notchtype")
                End If
                If Not IsDBNull(gdbRDMst("grille")) Then 'Add 2013/12/04
                    intGrille = gdbRDMst("grille")
                End If
                Exit Do
            Loop
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()
        GetNotch_Calc_Setting = intGrille 'Add 2013/12/04
    End Function
    '' ノッチ、ノッチタイプ取得
    'Add 2012/12/11
    Public Function Get_Q_HinS1New(ByVal strHinban As String, ByVal strHinbanHD As String, ByRef sngRA_Q() As Single, ByRef sngEV_Q() As Single, ByRef sngSA_Q() As Single, _
                  ByRef tblOnOff() As Short, ByRef intNotchTypeMst As Short) As Boolean
        ' Get_Q_HinS1New prepares the notch controls on frmMain and loads up to 16 airflow values
        ' per notch into sngRA_Q, sngEV_Q and sngSA_Q. It sets the notch type and labels first,
        ' then marks the switched-on notches in tblOnOff, then reads MstHinS1New. Last, when the
        ' master gave notch type 0, it infers the type from which EV values are non-zero. All four
        ' arrays need at least 16 elements.
        Dim strHinping, strMESC As String
        Dim strPN_D As String
        Dim L_maxCFM As String
        Dim i, j As Short
        Dim intNotchType, intNotch, intLength_flg, intNotch2 As Short
        Dim intSelect As Short
        Dim strRA_Q, strEV_Q, strSA_Q As String
        Dim strWork(), strMainPN_HD As String
        Dim strHinbanHD_D As String

        strHinping = ""
        ReDim strWork(-1)
        strRA_Q = ""
        strEV_Q = ""
        strSA_Q = ""
        j = 0
        intLength_flg = 0
        intNotch = 0
        intNotch2 = 0
        strMainPN_HD = ""
        Get_Q_HinS1New = False
        ' Only intNotchTypeMst is kept from this call; the notch count lands in intNotch2 and the
        ' returned grille is discarded.
        GetNotch_Calc_Setting(strHinban, intNotch2, intNotchTypeMst)
        frmMain.cboNotch.Items.Clear()
        SetNotch(intNotchTypeMst, frmMain.cboNotch)

        i = 0
        j = 0
        ' Type 0 clears all 16 on/off flags; otherwise each notch label in the combo starts
        ' switched on.
        If intNotchTypeMst = 0 Then
            For intSelect = 0 To 15
                tblOnOff(intSelect) = 0
            Next intSelect
        Else
            For intSelect = 0 To frmMain.cboNotch.Items.Count - 1
                tblOnOff(intSelect) = 1
            Next intSelect
        End If

        'ノッチオンオフセット
        frmMain.lstNotchOnOff.Items.Clear()

        ' gintHinbanSw of 1 makes SetNotchOnOff read tbl_NotchKyokusho; any other value uses
        ' tbl_NotchJoji.
        If gintHinbanSw = 1 Then
            j = 1
        End If
        SetNotchOnOff(strHinban, j, frmMain.lstNotchOnOff)

        ' When the master lists switched-on notches, only those stay on. Flags for all combo
        ' positions are cleared, each listed number n sets flag n - 1, and labels at cleared
        ' positions are blanked rather than removed so indices still match the flags. For example,
        ' four labels with the list 1 and 3 give flags 1, 0, 1, 0 and blank the second and fourth
        ' labels.
        If frmMain.lstNotchOnOff.Items.Count > 0 Then
            For intSelect = 0 To frmMain.cboNotch.Items.Count - 1
                tblOnOff(intSelect) = 0
            Next intSelect
            For intSelect = 0 To frmMain.lstNotchOnOff.Items.Count - 1
                ' strSA_Q is borrowed here to hold list text; it gets a column name again before
                ' the airflow values are read.
                strSA_Q = frmMain.lstNotchOnOff.Items(intSelect).ToString()
                i = CIntSafty(strSA_Q) - 1
                tblOnOff(i) = 1
            Next intSelect

            For intSelect = frmMain.cboNotch.Items.Count - 1 To 0 Step -1
                If tblOnOff(intSelect) = 0 Then
                    frmMain.cboNotch.Items.Item(intSelect) = ""
                End If
            Next intSelect
        End If
        j = 0

        ' All 16 slots of each airflow array are zeroed, so notches without data read as 0.
        For intSelect = 0 To 15
            sngRA_Q(j) = 0
            sngEV_Q(j) = 0
            sngSA_Q(j) = 0
            j = j + 1
        Next intSelect

        strPN_D = GetMainPN_D(strHinban)
        SetMstCommand("select * from MstHinS1New WHERE MainPN = ? order by MainPN", strPN_D)
        gdbRDMst = gcmdMst.ExecuteReader()
        If gdbRDMst.HasRows = True Then
            ' Only the first row is checked; a non-null Length_flg also replaces strPN_D with that
            ' row's MainPN.
            Do While gdbRDMst.Read()
                If IsDBNull(gdbRDMst("Length_flg")) = False Then
                    intLength_flg = gdbRDMst("Length_flg") '0:3種類、１：第一ノッチ
                    strPN_D = gdbRDMst("MainPN")
                End If
                Exit Do
            Loop
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()
        strMainPN_HD = GetMainPN_D(strHinbanHD)
        'ShirasagiKey * ノッチは仮定できないため
        If intLength_flg = 0 And (strHinbanHD <> "") Then
            SetMstCommand("select * from MstHinS1New WHERE MainPN =? AND MainPN_HD=?", strPN_D, strMainPN_HD)
            'Q_HinS1New マスタ検索
        Else
            SetMstCommand("select * from MstHinS1New WHERE MainPN =?", strPN_D)
        End If
        gdbRDMst = gcmdMst.ExecuteReader()

        If gdbRDMst.HasRows = True Then
            ' Every returned row is read, so when several match, later rows overwrite earlier
            ' values, and a null column keeps whatever was stored before.
            Do While gdbRDMst.Read()
                For j = 0 To 15
                    ' Column names are built from notch number, direction and frequency: at j = 0
                    ' with L_W.Hz of 50 they are Q1_RA50, Q1_EV50 and Q1_SA50, and any Hz other
                    ' than 50 uses the 60 columns.
                    strRA_Q = "Q" & j + 1 & "_RA"
                    strEV_Q = "Q" & j + 1 & "_EV"
                    strSA_Q = "Q" & j + 1 & "_SA"
                    If L_W.Hz = 50 Then
                        strRA_Q = strRA_Q & "50"
                        strEV_Q = strEV_Q & "50"
                        strSA_Q = strSA_Q & "50"
                    Else
                        strRA_Q = strRA_Q & "60"
                        strEV_Q = strEV_Q & "60"
                        strSA_Q = strSA_Q & "60"
                    End If
                    If IsDBNull(gdbRDMst(strRA_Q)) = False Then
                        sngRA_Q(j) = gdbRDMst(strRA_Q)
                    End If

                    If IsDBNull(gdbRDMst(strEV_Q)) = False Then
                        sngEV_Q(j) = gdbRDMst(strEV_Q)
                    End If

                    If IsDBNull(gdbRDMst(strSA_Q)) = False Then
                        sngSA_Q(j) = gdbRDMst(strSA_Q)
                    End If

                Next j
            Loop
        End If
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()
        ' For a master notch type of 0, the highest notch with a non-zero EV value sets the type:
        ' index 2 gives 3, else index 1 gives 2, else index 0 gives 1, and all zero leaves 0.
        ' Without an on/off list, the first that many flags are switched on.
        If intNotchTypeMst = 0 Then
            '台数１
            If sngEV_Q(2) <> 0 Then
                '第3ノッチ３段
                intNotchType = 3
                intNotchTypeMst = 3
                If frmMain.lstNotchOnOff.Items.Count > 0 Then
                Else
                    tblOnOff(0) = 1
                    tblOnOff(1) = 1
                    tblOnOff(2) = 1
                End If
            ElseIf sngEV_Q(1) <> 0 Then
                '第2ノッチ２段
                intNotchType = 2
                intNotchTypeMst = 2
                If frmMain.lstNotchOnOff.Items.Count > 0 Then
                Else
                    tblOnOff(0) = 1
                    tblOnOff(1) = 1
                End If
            ElseIf sngEV_Q(0) <> 0 Then
                '第1ノッチ １段
                intNotchType = 1
                intNotchTypeMst = 1
                If frmMain.lstNotchOnOff.Items.Count > 0 Then

                Else
                    tblOnOff(0) = 1
                End If
            End If

			'Notch設定
            frmMain.cboNotch.Items.Clear()
            ' The combo is rebuilt for the inferred type, which also replaces any labels blanked
            ' earlier.
            SetNotch(intNotchTypeMst, frmMain.cboNotch)
        End If

        ' True is returned whenever the function completes; it does not signal whether any rows
        ' were found.
        Get_Q_HinS1New = True

    End Function

    ''' <summary>
    ''' The combo gets Name and the list gets Code2 from the same DuctSyu rows, so both share one
    ''' index per duct type; every later removal is applied to both at the same index to keep that
    ''' pairing.
    ''' </summary>
    Public Sub setDuctSyurui(ByVal intSelectPlanGroupNo As Short, ByRef cboSyurui As System.Windows.Forms.ComboBox, ByRef lstSyurui As System.Windows.Forms.ListBox)
        ' 表題  ダクト種類一覧用変数、DBを設定
        ' 引数  ByVal intSelectPlanGroupNo as Short PES=1 ESU=2
        '       ByRef cboSyurui As ComboBox ダクト種類、順番表示されているコンボボックス
        '       ByRef lstSyurui As ListBox ダクト種類一覧用変数、コード表示 順番
        '
        ' 機能  カーテン計算設定のダクト種類一覧用変数、DBの設定をする

        Dim strHinringList, strHinringCode2 As String
        Dim hinringListArray(), errhinringListArray() As String
        Dim i As Short
        Dim c As Short

        Dim index As Short

        Dim strMESCList As String
        Dim MESCArray(), errMESCArray() As String
        Dim mesc_err As String

        strHinringList = ""
        ReDim hinringListArray(-1)
        strMESCList = ""
        ReDim MESCArray(-1)
        i = 0

        SetCodeFigureforCombo("DuctSyu", "Name", cboSyurui)
        SetCodeFigureforList("DuctSyu", "Code2", lstSyurui)


        ' Plan group 1 queries the PES connection and any other group the SP connection. The
        ' matching Open routine must already have opened it, since it leaves the connection closed
        ' when the file is absent.
        If intSelectPlanGroupNo = 1 Then
            gcmdMstHinAuto.Connection = gcnMstHinAutoPESDatabase
        Else
            gcmdMstHinAuto.Connection = gcnMstHinAutoSPDatabase
        End If
        gcmdMstHinAuto.CommandText = "select * from tblHinDuctList WHERE GroupNo=" & intSelectPlanGroupNo & " Order by GroupNo,Code2"
        gdbRDMstHinAuto = gcmdMstHinAuto.ExecuteReader()

        ' Codes and their flags are collected as two comma-joined strings in the same order, so
        ' after Split the flag for hinringListArray(c) is MESCArray(c). Plan numbers below 80 read
        ' mesc_ND; others read mesc.
        Do While gdbRDMstHinAuto.Read()

            If strHinringList <> "" Then
                strHinringList = strHinringList & ","
                strMESCList = strMESCList & ","
            End If
            strHinringList = strHinringList & Trim(gdbRDMstHinAuto("Code2").ToString)
            If L_W.PlanNo < 80 Then
                strMESCList = strMESCList & CIntSafty(gdbRDMstHinAuto("mesc_ND").ToString)
            Else
                strMESCList = strMESCList & CIntSafty(gdbRDMstHinAuto("mesc").ToString)
            End If
        Loop
        gdbRDMstHinAuto.Close()


        hinringListArray = strHinringList.Split(","c)
        MESCArray = strMESCList.Split(","c)

        c = 0
        index = 0

        ' The list is walked from the end so that RemoveAt does not shift the items still to be
        ' visited.
        For i = lstSyurui.Items.Count - 1 To 0 Step -1

            ' IndexOf is a substring test on the joined text, so it only prefilters, and the exact
            ' match found by the inner loop decides. For example, list code 12 with a
            ' tblHinDuctList code of 112 passes IndexOf but finds no exact match, keeps index -1
            ' and is removed.
            If strHinringList.IndexOf(lstSyurui.Items.Item(i)) > -1 Then

                index = -1
                For c = 0 To hinringListArray.GetUpperBound(0)

                    If hinringListArray(c) = lstSyurui.Items.Item(i) Then
                        index = c
                        Exit For

                    End If

                Next c

                If index <> -1 Then
                    mesc_err = MESCArray(index)

                    ' Flag 0 keeps the duct type and flag 2 removes it. Flag 1 removes it unless
                    ' gIni.intEcoMode is 1 and gIni.intCustomer is 0. Any other flag keeps it.
                    If mesc_err = "0" Then
                        'ソケットを使用する場合にはソケッ回数ダクトは使わない D-189
                    ElseIf mesc_err = "1" Then

                        If gIni.intEcoMode = 1 And gIni.intCustomer = 0 Then 'ECOMODE設定
                            'パソコンE設定がECONセットはEMでもスリーブ・フィット回数ダクト使わない D-189
                        Else
                            lstSyurui.Items.RemoveAt(i)
                            cboSyurui.Items.RemoveAt(i)
                        End If

                    ElseIf mesc_err = "2" Then
                        'MESC設定ビットが1の場合は非表示
                        lstSyurui.Items.RemoveAt(i)
                        cboSyurui.Items.RemoveAt(i)

                    End If

                End If

                ' No exact match means the code is absent from tblHinDuctList for this group, so
                ' the entry is removed.
                If index = -1 Then
                    lstSyurui.Items.RemoveAt(i)
                    cboSyurui.Items.RemoveAt(i)
                End If

            Else
                'ダクトなしの場合
                If lstSyurui.Items.Item(i) = "999" Then
                Else
                    ' A code missing from the joined text is removed, except code 999, which this
                    ' branch keeps.
                    lstSyurui.Items.RemoveAt(i)
                    cboSyurui.Items.RemoveAt(i)

                End If

            End If

        Next i


        'カーテン計算で設定されたダクト種類選択
        If Trim(gIni.strDuctSyurui) = "" Then
            ' With no saved duct type, the first remaining entry is selected.
            cboSyurui.SelectedIndex = 0
            Exit Sub
        End If
        strHinringCode2 = gIni.strDuctSyurui
        ' Setting SelectedIndex can raise the combo's SelectedIndexChanged event. The saved code
        ' is therefore held in strHinringCode2 and written back before matching, so the search
        ' uses the value saved before the selection change.
        cboSyurui.SelectedIndex = 0
        gIni.strDuctSyurui = strHinringCode2
        ' The list is searched for the saved code and the combo entry at the same index is
        ' selected; with no match the first entry stays selected.
        For i = 0 To lstSyurui.Items.Count - 1
            If gIni.strDuctSyurui = lstSyurui.Items.Item(i) Then
                cboSyurui.SelectedIndex = i
                Exit Sub
            End If
        Next i

    End Sub
    ''************************************************************************************************
    Public Function GetRingPlate(ByRef strGrileHinban As String) As String
        ' 表題 グリルに対応するRing-Plateを取得
        '-------------------------------------------------------------
        ' 引数   ByRef strGrileHinban As String : グリルコード
        ' 戻り値 GetRingPlate As String         : リングプレートコード

        '-------------------------------------------------------------
        ' 機能   グリルに対応するRing-Plateを取得するルーチン
        '        tbl_grille_Vマスタ参照
        '-------------------------------------------------------------

        GetRingPlate = ""
        ' Only the first row is used; with no row the result stays an empty string, and a null
        ' RingPlate also yields an empty string through ToString.
        SetMstCommand("select * from tbl_grille_V WHERE Hinban_GR =? Order by Hinban_GR", strGrileHinban)
        gdbRDMst = gcmdMst.ExecuteReader()
        Do While gdbRDMst.Read()
            GetRingPlate = gdbRDMst("RingPlate").ToString
            Exit Do
        Loop
        gdbRDMst.Close()
        gcmdMst.Parameters.Clear()

    End Function
    ''*******************************************************************************************************************
    '機能　配管を全てフリースペースにする。
    'ESE、ESEK、ESEKMキーのみ
    Public Sub SetFloorID_80()
        ' SetFloorID_80 walks every tblBuzaiD row with Kigou D or V and makes its floor number and
        ' name agree with the names in L_W.Floor_1 to Floor_9 or with tblRoom. It updates both
        ' that tblBuzaiD row and the tblHinbanK rows whose GroopNo equals the row's HontID.
        Dim intBuzaiID, intFloorID, intFloorIDNew, intHontID, intZumenID As Short
        Dim intR, intD, intGID, intFrNum, intFrNumNew, intFRMax As Short
        Dim strFloorName, strFloorNameNew, strHinban_S2, strMESC As String
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        Dim strFRName(9) As String
        Dim BolChange As Boolean
        Dim strWork As String

        intR = 0
        intD = 0
        intFloorIDNew = 0
        intBuzaiID = 0
        intHontID = 0
        intZumenID = 0
        ' Indexes 0 to 8 hold the nine floor names, so a match at index k gives floor number k +
        ' 1.
        strFRName(0) = L_W.Floor_1
        strFRName(1) = L_W.Floor_2
        strFRName(2) = L_W.Floor_3
        strFRName(3) = L_W.Floor_4
        strFRName(4) = L_W.Floor_5
        strFRName(5) = L_W.Floor_6
        strFRName(6) = L_W.Floor_7
        strFRName(7) = L_W.Floor_8
        strFRName(8) = L_W.Floor_9
        strFloorName = ""

        gcmd.CommandText = "select * from tblBuzaiD WHERE Kigou='D' OR Kigou='V'"  'tblBuzaiD　部材データのレコードグループを作成
        ' With On Error Resume Next in force, a failing statement is skipped and execution
        ' continues with the next one, so a failed query or update does not stop the remaining
        ' rows.
        On Error Resume Next
        gdbRD = gcmd.ExecuteReader()
        ' No matching rows jumps straight to the label that closes the reader.
        If gdbRD.HasRows = False Then
            GoTo GetList_Err
        End If
        Do While gdbRD.Read()
            strFloorName = Trim(gdbRD("FloorName").ToString)
            intBuzaiID = CIntSafty(gdbRD("BuzaiID").ToString)
            intHontID = CIntSafty(gdbRD("HontID").ToString)
            intZumenID = CIntSafty(gdbRD("ZumenID").ToString)
            intFloorID = CIntSafty(gdbRD("FloorID").ToString)
            ' Rows with FloorID 0 get a number, first by matching the row's floor name against the
            ' nine names; for example, a name equal to L_W.Floor_3 gives 3.
            If intFloorID = 0 Then '0のために
                intFrNumNew = 0
                intFrNum = 0
                While intFrNum <= 8
                    If Trim(strFloorName) = Trim(strFRName(intFrNum)) Then
                        intFrNumNew = intFrNum + 1
                        strFloorNameNew = Trim(strFRName(intFrNum))
                        Exit While
                    End If
                    intFrNum = intFrNum + 1
                End While

                Dim cn As New OleDbCommand
                cn.Connection = gcnDatabase
                ' When no name matches, the first tblRoom row for the row's ZumenID, ordered by
                ' SeqNumber, supplies both the floor number and the new name.
                If intFrNumNew = 0 Then
                    'フロア名が開発時
                    cn.CommandText = "select * from tblRoom WHERE ZumenID=" & CStr(intZumenID) & " ORDER BY ZumenID,SeqNumber"  'tblRoom　据付場所設定データのレコードグループを作成
                    On Error Resume Next
                    Dim rdFloor As OleDbDataReader
                    rdFloor = cn.ExecuteReader()
                    If rdFloor.HasRows = True Then
                        Do While rdFloor.Read()
                            intFrNumNew = CIntSafty(rdFloor("FloorID").ToString) 'intFrNumNewflg0を使用
                            strFloorNameNew = Trim(rdFloor("FloorNew").ToString) '
                            Exit Do
                        Loop
                    End If
                    rdFloor.Close()
                End If

                ' Only a non-zero result is written. The second UPDATE reuses the command and its
                ' single @FloorName parameter, which binds by position to the one question mark in
                ' each statement.
                If intFrNumNew <> 0 Then
                    'フロア数が一致
                    cn.CommandText = "UPDATE tblBuzaiD SET FloorID=" & CStr(intFrNumNew) & " , FloorName=? WHERE BuzaiID=" & CStr(intBuzaiID)
                    cn.Parameters.Clear()
                    cn.Parameters.AddWithValue("@FloorName", strFloorNameNew)
                    cn.ExecuteNonQuery()  '配管のフロア更新
                    cn.CommandText = "UPDATE tblHinbanK SET FloorID=" & CStr(intFrNumNew) & " , FloorNew=? WHERE GroopNo=" & CStr(intHontID)
                    cn.ExecuteNonQuery()  '品番テーブル更新
                End If
            Else
                'D-174 F9030がF9020となる
                strFloorNameNew = strFloorName
                ' Rows that already have a floor number keep it; only the name is refreshed from
                ' the first tblRoom row with that FloorID.
                intFrNumNew = CIntSafty(gdbRD("FloorID").ToString)  'intFrNumNewflg0を使用

                Dim cn As New OleDbCommand
                cn.Connection = gcnDatabase
                cn.CommandText = "select * from tblRoom WHERE FloorID=" & CStr(intFrNumNew) & " ORDER BY FloorID"  'tblRoom　据付場所設定データのレコードグループを作成
                On Error Resume Next
                Dim rdFloor As OleDbDataReader
                rdFloor = cn.ExecuteReader()
                If rdFloor.HasRows = True Then
                    Do While rdFloor.Read()
                        strFloorNameNew = Trim(rdFloor("FloorNew").ToString) 'intFrNumNewflg0を使用
                        Exit Do
                    Loop
                End If
                rdFloor.Close()

                ' Both tables are updated only when the name actually changed, and the same
                ' parameter serves both statements.
                If strFloorName <> strFloorNameNew Then
                    cn.CommandText = "UPDATE tblBuzaiD SET FloorName=? WHERE BuzaiID=" & CStr(intBuzaiID)
                    cn.Parameters.Clear()
                    cn.Parameters.AddWithValue("@FloorName", strFloorNameNew)
                    cn.ExecuteNonQuery()  '配管のフロア更新
                    cn.CommandText = "UPDATE tblHinbanK SET FloorNew=? WHERE GroopNo=" & CStr(intHontID)
                    cn.ExecuteNonQuery()  '品番テーブル更新
                End If
            End If
        Loop
' Both the no-rows jump and the normal end arrive here; the reader is closed and error trapping is
' switched back off with On Error GoTo 0.
GetList_Err:
        gdbRD.Close()
        On Error GoTo 0

    End Sub
End Module
