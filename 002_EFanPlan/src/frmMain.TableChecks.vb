' Handles the main form's start-screen input, help, job and link events, and maintains the company
' database KaisyaDB.mdb in the user folder. ChkDBTableKaisya copies the master file there or, if
' tblKaisyaNew is missing, imports that table from the master copy through TblImportKaisya and
' fills it from tblKaisya. ChkDBTableKaisya_kanki then adds the KankiName and PlanName_0 columns,
' and ChkDBTableKaisya_PQ copies PlanName_0 into a new PQName_0 column, so it needs PlanName_0 to
' exist already. Each of these routines opens the shared gcnMstKaisyaDatabase connection, reads
' through the shared gdbRD reader, and closes the connection before it returns. GetPWD and PWDLock
' handle a small key file and a byte-inverted file copy, and chkHinbanRegist checks a project's
' part numbers against the master database.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System.Text
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves focus between the two start-screen text boxes by arrow or Enter. Up from the first box
    ''' does nothing, and Return or Down from the second box moves to cmdNext.
    ''' </summary>
    Private Sub txtSyoki_KeyDown( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles txtSyoki_1.KeyDown, txtSyoki_0.KeyDown

        Dim intKeyCode As Short ' キーコード
        Dim intShift As Short   ' SHIFT,CTRL,ALT キーの状態
        Dim strTag As String

        intKeyCode = e.KeyCode
        ' Dividing KeyData by &H10000 leaves only the Shift, Ctrl and Alt modifier bits.
        intShift = e.KeyData \ &H10000
        strTag = sender.name

        Select Case intKeyCode

            Case System.Windows.Forms.Keys.Up ' UP
                Select Case strTag
                    Case "txtSyoki_0"
                    Case "txtSyoki_1"
                        txtSyoki_0.Focus()
                End Select
            Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Down ' DOWN
                Select Case strTag
                    Case "txtSyoki_0"
                        txtSyoki_1.Focus()
                    Case "txtSyoki_1"
                        cmdNext.Focus()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Opens one of four PDF documents in the program that the shell associates with PDF files. The
    ''' digit at the end of the clicked button's name picks the file, so cmdHelp_2 opens the third
    ''' file.
    ''' </summary>
    Private Sub cmdHelp_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp_0.Click, cmdHelp_1.Click, cmdHelp_2.Click, cmdHelp_3.Click
        Dim strCmdnm As String = ""
        Dim strFname As String = ""
        Dim strArg() As String = {}
        Dim intCnt As Short = 0
        Dim strDocPath As String = ""
        Dim strPdfApp As String = ""
        Dim strName As String = sender.name

        ' Takes the last character of the control name, so a button name must end in a digit from
        ' 0 to 3. Any other value leaves strFname empty, and only the folder itself is looked up.
        Select Case CIntSafty(strName.Substring(strName.Length - 1, 1))
            Case 0
                strFname = "\Manual.Pdf"
            Case 1
                strFname = "\V-upⅢ入門【簡易設計】.pdf"
            Case 2
                strFname = "\V-upⅢ入門【ＰＱ計算】.Pdf"
            Case 3
                strFname = "\V-upⅢ入門【自由設計】.Pdf"
        End Select

        strDocPath = gIni.strDocFolder & strFname
        ' Takes the last path segment and then the part after its last dot, upper-cased, which
        ' gives the file extension.
        intCnt = SplitStringByDelimiter(strDocPath, strArg, "\")
        strFname = StrConv(strArg(intCnt - 1), VbStrConv.Uppercase)
        intCnt = SplitStringByDelimiter(strFname, strArg, ".")
        strCmdnm = StrConv(strArg(intCnt - 1), VbStrConv.Uppercase)

        Dim strbuf22 As New System.Text.StringBuilder(255)
        ' FindExecutable fills the buffer with the associated program's path. A return value above
        ' 32 means success, so nothing is launched if no program is found or the file is missing.
        Dim retAPI As Integer = FindExecutable(strDocPath, Nothing, strbuf22)
        If retAPI > 32 Then
            strPdfApp = strbuf22.ToString()
            ' Quotes keep a folder path with spaces as one argument to the viewer, which gets the
            ' file's own name and the system's path form.
            strDocPath = """" & IO.Path.GetFullPath(strDocPath) & """"

            Shell(strPdfApp & " " & strDocPath, AppWinStyle.NormalFocus)

        End If

    End Sub

    ''' <summary>
    ''' Maps each job button to a job number, 1 to 4 for the first four and 9 for cmdSyori_4. It
    ''' then runs the shared cmdSyori handler with cmdNext as the sender, so that handler reads
    ''' L_W.JobNo to decide what to do.
    ''' </summary>
    Private Sub cmdSyori_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSyori_0.Click, cmdSyori_1.Click, cmdSyori_2.Click, cmdSyori_3.Click, cmdSyori_4.Click
        Select Case CStr(sender.name)
            Case "cmdSyori_0"
                L_W.JobNo = 1
            Case "cmdSyori_1"
                L_W.JobNo = 2
            Case "cmdSyori_2"
                L_W.JobNo = 3
            Case "cmdSyori_3"
                L_W.JobNo = 4
            Case "cmdSyori_4"
                L_W.JobNo = 9
        End Select

        cmdSyori(cmdNext, New System.EventArgs())
    End Sub


    ''' <summary>
    ''' Opens the text of the clicked web label as a URL in the default browser and marks the link
    ''' as visited. A label with empty text is ignored.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWeb_0.LinkClicked, lblWeb_1.LinkClicked, lblWeb_2.LinkClicked
        Dim strURL As String

        If sender.Text = "" Then
            Exit Sub
        End If

        strURL = sender.Text

        ' リンクラベルの色を変える
        sender.linkvisited = True

        ' 指定したURLをブラウザで開く
        ' ブラウザは既定のもの
        Try
            System.Diagnostics.Process.Start(strURL)
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono on Linux hands no URL to the desktop; its opener (xdg-open) takes it there.
            System.Diagnostics.Process.Start("xdg-open", strURL)
        End Try
    End Sub

    ''' <summary>
    ''' Copies a project folder, named by its management number, from the data folder into the work
    ''' folder and overwrites files that already exist.
    ''' </summary>
    Private Sub BukkenDataToWork(ByRef strKanriNo As String)
        'データをデータフォルダからワークフォルダへコピーする。
        If My.Computer.FileSystem.DirectoryExists(gIni.strWorkFolder) = False Then
            My.Computer.FileSystem.CreateDirectory(gIni.strWorkFolder)
        End If
        ' Errors while creating the project subfolder are ignored, so a failure shows up only at
        ' the copy step below.
        On Error Resume Next
        If My.Computer.FileSystem.DirectoryExists(gIni.strWorkFolder & "\" & strKanriNo) = False Then
            My.Computer.FileSystem.CreateDirectory(gIni.strWorkFolder & "\" & strKanriNo)
        End If
        On Error GoTo 0

        ' CopyDirectory throws if the source folder under the data folder does not exist.
        My.Computer.FileSystem.CopyDirectory(gIni.strDataFolder & "\" & strKanriNo, gIni.strWorkFolder & "\" & strKanriNo, True)

    End Sub

    ''' <summary>
    ''' Brings the user's company database up to the current layout. If the file is absent, the
    ''' master copy is placed there and nothing else is done. Otherwise, when tblKaisyaNew cannot be
    ''' read, it is created from the master file and every row of tblKaisya is copied into it in
    ''' Code order.
    ''' </summary>
    Public Sub ChkDBTableKaisya()
        Dim strKaisyaPathName As String
        If My.Computer.FileSystem.DirectoryExists(gIni.strUserFolder) = False Then
            My.Computer.FileSystem.CreateDirectory(gIni.strUserFolder)
        End If
        strKaisyaPathName = gIni.strUserFolder & "\" & "KaisyaDB.mdb"
        If My.Computer.FileSystem.FileExists(strKaisyaPathName) = False Then
            My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & "\" & "KaisyaDB.mdb", strKaisyaPathName, True)
        Else
            Dim strMsg As String
            Dim strTempKaisya() As String
            ' Indexes 0 to 9 hold Code and Name_0 to Name_8, in the column order the ten-parameter
            ' insert expects.
            ReDim strTempKaisya(10)
            Dim intSyokiFile As Integer
            Dim intIdx As Integer

            'Setup Error Handler
            On Error GoTo H0

            intSyokiFile = 0

            With gcnMstKaisyaDatabase
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strUserFolder & "\KaisyaDB.mdb"
                .Open()
            End With

            'データベースを開く
            Dim cmdKSearch As New OleDb.OleDbCommand
            Dim cmdKUpdate As New OleDb.OleDbCommand

            cmdKSearch.Connection = gcnMstKaisyaDatabase
            cmdKUpdate.Connection = gcnMstKaisyaDatabase

            cmdKSearch.CommandText = "select * from tblKaisyaNew"

            ' From here errors are no longer sent to H0; execution simply continues. The select is
            ' used only as a test of whether tblKaisyaNew exists.
            On Error Resume Next
            gdbRD = cmdKSearch.ExecuteReader

            ' Error 5 is treated as the table being absent, so it is imported. Any other result,
            ' including success, means the table is already there and the routine ends.
            If Err.Number = 5 Then
                TblImportKaisya("tblKaisyaNew")
            Else
                If gcnMstKaisyaDatabase.State = ConnectionState.Open Then
                    gcnMstKaisyaDatabase.Close()
                End If
                Exit Sub
            End If


            cmdKSearch.CommandText = "SELECT * FROM tblKaisya ORDER BY Code"

            gdbRD = cmdKSearch.ExecuteReader


            If gdbRD.HasRows = False Then
                'データが登録されていない
            Else
                Do While gdbRD.Read = True
                    strTempKaisya(0) = gdbRD.Item("Code").ToString
                    strTempKaisya(1) = gdbRD.Item("Name_0").ToString
                    strTempKaisya(2) = gdbRD.Item("Name_1").ToString
                    strTempKaisya(3) = gdbRD.Item("Name_2").ToString
                    strTempKaisya(4) = gdbRD.Item("Name_3").ToString
                    strTempKaisya(5) = gdbRD.Item("Name_4").ToString
                    strTempKaisya(6) = gdbRD.Item("Name_5").ToString
                    strTempKaisya(7) = gdbRD.Item("Name_6").ToString
                    strTempKaisya(8) = gdbRD.Item("Name_7").ToString
                    strTempKaisya(9) = gdbRD.Item("Name_8").ToString

                    'レコード追加
                    cmdKUpdate.CommandText = "insert into tblKaisyaNew values(?,?,?,?,?,?,?,?,?,?)"
                    ' Parameters are cleared for each row so that the ten positional placeholders
                    ' always match the ten current values.
                    cmdKUpdate.Parameters.Clear()
                    For intIdx = 0 To 9
                        cmdKUpdate.Parameters.AddWithValue("@p" & intIdx, strTempKaisya(intIdx))
                    Next
                    cmdKUpdate.ExecuteNonQuery()
                    intSyokiFile += 1
                Loop

            End If
            gdbRD.Close()

            'データベースを閉じる
            If gcnMstKaisyaDatabase.State = ConnectionState.Open Then
                gcnMstKaisyaDatabase.Close()
            End If


            On Error GoTo 0
            Exit Sub
' Reports the error number and closes the connection so that later routines can reopen it with a
' new connection string.
H0:
            strMsg = "ChkDBTableKaisya ERR=" & Format(Err.Number)
            MsgBox(strMsg, MsgBoxStyle.Exclamation, "会社名DB更新")

            If gcnMstKaisyaDatabase.State = ConnectionState.Open Then
                gcnMstKaisyaDatabase.Close()
            End If
            On Error GoTo 0
        End If
    End Sub
    ''' <summary>
    ''' Creates a table in the currently open company database by copying the table of the same name
    ''' from the master KaisyaDB.mdb. It uses Jet's bracketed external-database prefix inside a
    ''' SELECT INTO.
    ''' </summary>
    Public Function TblImportKaisya(ByVal strTableName As String) As Boolean
        Dim strV3DB As String
        Dim intSyokiFile As Integer

        'Setup Error Handler
        On Error GoTo H0

        intSyokiFile = 1

        ' Builds the "[;database=path]." prefix, so the source reads as an external table, for
        ' example [;database=...\KaisyaDB.mdb].tblKaisyaNew.
        strV3DB = "[;database=" & gIni.strMstaFolder & "\KaisyaDB.mdb" & "]."

        Dim cmdKSearch As New OleDb.OleDbCommand

        cmdKSearch.Connection = gcnMstKaisyaDatabase

        cmdKSearch.CommandText = "select * into " & strTableName & " from " & strV3DB & strTableName

        ' With Resume Next set before the execute, the function returns True even if the copy
        ' fails. False is reached only if an error occurs before this point.
        On Error Resume Next
        cmdKSearch.ExecuteNonQuery()
        TblImportKaisya = True
        On Error GoTo 0
        Exit Function
H0:
        On Error Resume Next
        TblImportKaisya = False
        On Error GoTo 0
    End Function
    ''' <summary>
    ''' Adds the KankiName_0 to KankiName_2 and PlanName_0 columns to tblKaisyaNew if KankiName_0 is
    ''' missing. It then fills those columns in every row from two user-folder files. If the column
    ''' already exists, the routine only opens and closes the database.
    ''' </summary>
    Public Sub ChkDBTableKaisya_kanki()
        Dim strMsg As String = ""

        'Setup Error Handler
        On Error GoTo H0

        With gcnMstKaisyaDatabase
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strUserFolder & "\KaisyaDB.mdb"
            .Open()
        End With

        'データベースを開く
        Dim cmdKSearch As New OleDb.OleDbCommand

        cmdKSearch.Connection = gcnMstKaisyaDatabase

        Dim strTableName As String,
            strColumnName As String,
            strColumnType As String,
            i As Short,
            Counts As Short

        strTableName = "tblKaisyaNew"
        strColumnName = ""
        strColumnType = "String"

        strColumnName = "KankiName_0"
        cmdKSearch.CommandText = "select * from " & strTableName
        gdbRD = cmdKSearch.ExecuteReader

        Counts = 0
        ' Looks for the column among the reader's field names, so no rows need to be read; Counts
        ' becomes 1 when it is found.
        For i = 0 To gdbRD.FieldCount - 1
            If gdbRD.GetName(i) = strColumnName Then
                Counts = 1
                Exit For
            End If
        Next

        gdbRD.Close()

        If Counts = 1 Then
            If gcnMstKaisyaDatabase.State = ConnectionState.Open Then
                gcnMstKaisyaDatabase.Close()
            End If
            Exit Sub
        End If

        strColumnName = "KankiName_0"
        ' Each new column is added as a separate statement because each ALTER TABLE adds one
        ' column here.
        cmdKSearch.CommandText = "ALTER TABLE " & strTableName & " ADD " & strColumnName & " " & strColumnType
        cmdKSearch.ExecuteNonQuery()
        strColumnName = "KankiName_1"
        cmdKSearch.CommandText = "ALTER TABLE " & strTableName & " ADD " & strColumnName & " " & strColumnType
        cmdKSearch.ExecuteNonQuery()
        strColumnName = "KankiName_2"
        cmdKSearch.CommandText = "ALTER TABLE " & strTableName & " ADD " & strColumnName & " " & strColumnType
        cmdKSearch.ExecuteNonQuery()
        strColumnName = "PlanName_0"
        cmdKSearch.CommandText = "ALTER TABLE " & strTableName & " ADD " & strColumnName & " " & strColumnType
        cmdKSearch.ExecuteNonQuery()
        Dim FilePath As String
        Dim strBuf As String
        Dim PlanName As String
        Dim fn As Short
        PlanName = ""
        FilePath = gIni.strUserFolder & "\SYOKI.DAT"
        If Not My.Computer.FileSystem.FileExists(FilePath) Then
        Else
            fn = CShort(FreeFile())
            FileOpen(fn, FilePath, OpenMode.Input, OpenAccess.Read, OpenShare.LockReadWrite, 256)
            ' Only the first line of SYOKI.DAT is read, and its right-trimmed text becomes
            ' PlanName. A missing or empty file leaves PlanName empty.
            For i = 0 To 0
                If EOF(fn) = False Then
                    strBuf = LineInput(fn)
                    PlanName = RTrim(strBuf)
                Else
                    Exit For
                End If
            Next
            FileClose(fn)
        End If

        Dim KankiName As String
        Dim KankiName_0 As String,
            KankiName_1 As String,
            KankiName_2 As String
        Dim MODE As Short
        Dim SubMode As Short
        KankiName_0 = ""
        KankiName_1 = ""
        KankiName_2 = ""
        Counts = 0
        FilePath = gIni.strUserFolder & "\MstKanki_E.DAT"
        If Not My.Computer.FileSystem.FileExists(FilePath) Then
        Else
            fn = CShort(FreeFile())
            FileOpen(fn, FilePath, OpenMode.Input, OpenAccess.Read, OpenShare.LockReadWrite, 256)
            ' Reads at most four lines. Characters 1-2 are the mode and 3-4 the sub-mode, and the
            ' rest is the name. For example, a line whose first four characters are "0001" stores
            ' the rest in KankiName_0. Reading stops at the first line whose mode is not 0.
            For i = 0 To 3
                If EOF(fn) = False Then
                    strBuf = LineInput(fn)
                    MODE = CIntSafty(AnsiLeftB(strBuf, 2))
                    SubMode = CIntSafty(Mid(strBuf, 3, 2))
                    KankiName = Mid(strBuf, 5, Len(strBuf))
                    If MODE = 0 Then
                        Select Case SubMode
                            Case 0
                                ' For sub-mode 0, Counts takes the two characters after the
                                ' sub-mode, a value that is not used in the update below.
                                Counts = CIntSafty(Mid(strBuf, 5, 2))
                            Case 1
                                KankiName_0 = RTrim(KankiName)
                            Case 2
                                KankiName_1 = RTrim(KankiName)
                            Case 3
                                KankiName_2 = RTrim(KankiName)
                        End Select
                    Else
                        Exit For
                    End If
                End If
            Next
            FileClose(fn)
        End If

        ' The update has no WHERE clause, so every company row gets the same three names and plan
        ' name. The parameters are bound in the order of the ? placeholders.
        cmdKSearch.CommandText = "UPDATE tblKaisyaNew SET KankiName_0=? , KankiName_1=? , KankiName_2=? , PlanName_0=?"
        cmdKSearch.Parameters.AddWithValue("@KankiName_0", KankiName_0)
        cmdKSearch.Parameters.AddWithValue("@KankiName_1", KankiName_1)
        cmdKSearch.Parameters.AddWithValue("@KankiName_2", KankiName_2)
        cmdKSearch.Parameters.AddWithValue("@PlanName_0", PlanName)
        cmdKSearch.ExecuteNonQuery()

        'データベースを閉じる
        If gcnMstKaisyaDatabase.State = ConnectionState.Open Then
            gcnMstKaisyaDatabase.Close()
        End If


        On Error GoTo 0
        Exit Sub
H0:
        strMsg = "ChkDBTableKaisya_kanki ERR=" & Format(Err.Number)
        MsgBox(strMsg, MsgBoxStyle.Exclamation, "会社名DB更新")

        If gcnMstKaisyaDatabase.State = ConnectionState.Open Then
            gcnMstKaisyaDatabase.Close()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Adds the PQName_0 column to tblKaisyaNew if it is missing, and sets each row's PQName_0 to
    ''' that row's PlanName_0. Rows are matched by Code. If the column already exists, nothing else
    ''' happens.
    ''' </summary>
    Public Sub ChkDBTableKaisya_PQ()
        Dim strMsg As String = ""

        'Setup Error Handler
        On Error GoTo H0

        With gcnMstKaisyaDatabase
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gIni.strUserFolder & "\KaisyaDB.mdb"
            .Open()
        End With

        'データベースを開く
        Dim cmdKSearch As New OleDb.OleDbCommand

        cmdKSearch.Connection = gcnMstKaisyaDatabase

        Dim strTableName As String,
            strColumnName As String,
            strColumnType As String,
            i As Short,
            Counts As Short

        strTableName = "tblKaisyaNew"
        strColumnName = ""
        strColumnType = "String"

        strColumnName = "PQName_0"
        cmdKSearch.CommandText = "select * from " & strTableName
        gdbRD = cmdKSearch.ExecuteReader

        Counts = 0
        For i = 0 To gdbRD.FieldCount - 1
            If gdbRD.GetName(i) = strColumnName Then
                Counts = 1
                Exit For
            End If
        Next

        gdbRD.Close()

        If Counts = 1 Then
            If gcnMstKaisyaDatabase.State = ConnectionState.Open Then
                gcnMstKaisyaDatabase.Close()
            End If
            Exit Sub
        End If

        strColumnName = "PQName_0"
        cmdKSearch.CommandText = "ALTER TABLE " & strTableName & " ADD " & strColumnName & " " & strColumnType
        cmdKSearch.ExecuteNonQuery()

        Dim PQCode As String = ""
        Dim PQName As String = ""

        cmdKSearch.CommandText = "SELECT * FROM tblKaisyaNew ORDER BY Code"

        gdbRD = cmdKSearch.ExecuteReader


        If gdbRD.HasRows = False Then
            'データが登録されていない
        Else
            ' Gathers the codes and plan names into two comma-joined lists in the same Code order,
            ' so that the same position in both lists refers to the same row. For example, two
            ' rows give "01,02" and "A,B".
            Do While gdbRD.Read = True
                ' Commas are added only between items, keyed on PQCode being non-empty, so the
                ' first item has no leading comma.
                If PQCode <> "" Then
                    PQCode = PQCode & ","
                    PQName = PQName & ","
                End If
                PQCode = PQCode & Trim(gdbRD.Item("Code").ToString)
                PQName = PQName & RTrim(gdbRD.Item("PlanName_0").ToString)
            Loop

        End If
        gdbRD.Close()

        Dim strKaisyaCode As String = ""
        Dim strBuf As String = ""
        Dim strKaisyaCode0() As String = {}

        Dim intCnt As Short
        Dim strKaisyaName0() As String = {}

        Dim intCnt0 As Short
        Dim intIdx As Short

        If PQCode <> "" Then
            ' Splits both lists back into arrays. The loop runs over the code count and uses the
            ' name at the same index for each code.
            intCnt = SplitStringByDelimiter(PQCode, strKaisyaCode0, ",")
            intCnt0 = SplitStringByDelimiter(PQName, strKaisyaName0, ",")
            For intIdx = 0 To intCnt - 1
                'レコード追加
                cmdKSearch.CommandText = "UPDATE tblKaisyaNew SET PQName_0=? WHERE Code=?"
                cmdKSearch.Parameters.Clear()
                cmdKSearch.Parameters.AddWithValue("@PQName_0", strKaisyaName0(intIdx))
                cmdKSearch.Parameters.AddWithValue("@Code", strKaisyaCode0(intIdx))
                cmdKSearch.ExecuteNonQuery()
            Next
        End If

        'データベースを閉じる
        If gcnMstKaisyaDatabase.State = ConnectionState.Open Then
            gcnMstKaisyaDatabase.Close()
        End If


        On Error GoTo 0
        Exit Sub
H0:
        strMsg = "ChkDBTableKaisya_PQ ERR=" & Format(Err.Number)
        MsgBox(strMsg, MsgBoxStyle.Exclamation, "会社名DB更新")

        If gcnMstKaisyaDatabase.State = ConnectionState.Open Then
            gcnMstKaisyaDatabase.Close()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds a string from the key file vpdt.a, taken from the user folder when intMode is 0 and
    ''' from the data folder otherwise. The file is deleted after reading when intMode is 1. A
    ''' missing file gives an empty string.
    ''' </summary>
    Private Function GetPWD(ByRef intMode As Short) As String
        Dim strCampass As String
        Dim strInCampass() As String
        Dim intFileNo As Short
        Dim Max_arydata As Short
        Dim strPassWord As String

        strPassWord = ""

        ReDim strInCampass(10)
        If intMode = 0 Then
            strCampass = gIni.strUserFolder & "\" & "vpdt.a"
        Else
            strCampass = gIni.strDataFolder & "\" & "vpdt.a"
        End If
        If Not My.Computer.FileSystem.FileExists(strCampass) Then
            strPassWord = ""
        Else
            Dim strPass As String = ""
            intFileNo = CShort(FreeFile())
            FileOpen(intFileNo, strCampass, OpenMode.Input, OpenAccess.Read, OpenShare.LockReadWrite, 256)

            ' Reads up to ten lines. From line n, counted from 1, it takes the single character at
            ' byte position n of the trimmed line. A file of three lines therefore gives a
            ' three-character result.
            For Max_arydata = 0 To 9

                If EOF(intFileNo) = False Then
                    strInCampass(Max_arydata) = LineInput(intFileNo)
                    Dim strBuf As String
                    strBuf = AnsiMidB(Trim(strInCampass(Max_arydata)), CStr(Max_arydata + 1), 1)
                    strPass = strPass & strBuf
                Else
                    Exit For
                End If

            Next
            FileClose(intFileNo)
            strPassWord = strPass
            If intMode = 1 Then
                My.Computer.FileSystem.DeleteFile(strCampass)
            End If
        End If

        GetPWD = strPassWord

    End Function
    ''' <summary>
    ''' Writes a copy of strFileName to strOutName with each byte replaced by 255 minus itself.
    ''' Running it twice gives back the original bytes. Any existing output file is deleted first,
    ''' and a failed delete is ignored.
    ''' </summary>
    Private Sub PWDLock(ByRef strFileName As String, ByRef strOutName As String, ByRef intMode As Short)
        Dim bufsize As Integer = 2048
        ' The arrays have bufsize + 1 elements. Reads fill at most bufsize bytes, and only
        ' numBytes are written.
        Dim bytes(bufsize) As Byte  ' 読み込み用
        Dim bytes1(bufsize) As Byte
        Dim numBytes As Integer     ' 読み込んだサイズ
        Dim i As Integer

        Try
            My.Computer.FileSystem.DeleteFile(strOutName)
        Catch ex As Exception

        End Try

        Using stmR As IO.FileStream = New IO.FileStream(strFileName, IO.FileMode.Open, IO.FileAccess.Read)
            ' 書き込み用のFileStreamを作成する 
            Using stmW As IO.FileStream = New IO.FileStream(strOutName, IO.FileMode.Create, IO.FileAccess.Write)
                '読み込みと書き込み
                Do While (True)
                    ' 読み込み
                    Try
                        numBytes = stmR.Read(bytes, 0, bufsize)
                    Catch ex As Exception
                        ' When a read fails, it skips ahead by the rest of the block, or by less
                        ' at the end of the file. It writes the same number of zero bytes from the
                        ' unused bytes1 buffer, so the output stays the same length as the input.
                        If stmR.Length - stmR.Position < bufsize Then
                            numBytes = stmR.Length - stmR.Position
                        Else
                            numBytes = bufsize
                        End If
                        stmR.Seek(numBytes, IO.SeekOrigin.Current)
                        ' 書き込み
                        stmW.Write(bytes1, 0, numBytes)
                        Continue Do
                    End Try
                    If numBytes = 0 Then
                        ' 0 の場合は EOF まで読み込んだので終了する
                        Exit Do
                    End If
                    ' Inverts the whole buffer, including bytes past numBytes, but only the first
                    ' numBytes bytes are written.
                    For i = LBound(bytes) To UBound(bytes)
                        bytes(i) = 255 - bytes(i)
                    Next i
                    '書き込み用ファイルに書きこむ
                    stmW.Write(bytes, 0, numBytes)
                Loop
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Shows the licence form modally in mode 0 and then disposes it, so the next use of
    ''' My.Forms.frmEULA gets a new instance. Focus then returns to the first input box.
    ''' </summary>
    Private Sub cmdEULA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEULA.Click
        My.Forms.frmEULA.mintMode = 0
        My.Forms.frmEULA.ShowDialog()

        My.Forms.frmEULA.Dispose()
        txtSyoki_0.Focus()
    End Sub
    ''' <summary>
    ''' Returns 1 if any part number in the project database named by KanriNo is missing from the
    ''' master item table, and 0 if all are found or if the project database cannot be opened. The
    ''' first tblPlan row decides which tables are checked: plan number 80 checks tblBuzaiK, and
    ''' every other plan number checks tblHinban and then tblBuzai.
    ''' </summary>
    Private Function chkHinbanRegist(ByVal KanriNo As String) As Short
        Dim strCode As String = ""
        Dim intSyu As Short = 0
        Dim intResult As Short = 0
        Dim intPlanGroupNo As Short = 1
        Dim intPlanNo As Short = 0
        '部材データチェック
        On Error Resume Next
        ' Resume Next lets a failed open set Err, so a project that cannot be opened returns 0 and
        ' skips every check.
        OpenKenDB(Trim(KanriNo), gIni.strDataFolder)
        If Err.Number = 0 Then
            gcmd.CommandText = "select * from tblPlan"
            gdbRD = gcmd.ExecuteReader

            ' A plan table with no rows gives plan number 0, which takes the tblHinban/tblBuzai
            ' branch.
            If gdbRD.HasRows = False Then
                'データが登録されていない
                intPlanGroupNo = 0
                intPlanNo = 0
            Else
                gdbRD.Read()
                intPlanGroupNo = CIntSafty(gdbRD.Item("PlanGroupNo").ToString)
                intPlanNo = CIntSafty(gdbRD.Item("PlanNo").ToString)
            End If

            gdbRD.Close()
        Else
            On Error GoTo 0
            chkHinbanRegist = 0
            Exit Function
        End If
        On Error GoTo 0
        intResult = 0
        If intPlanNo = 80 Then
            ' Leaves out rooms with RoomID from 300 to 399. Within the rest it skips Syu 101 and
            ' 102, Syu 1, Syu 4 rows whose code is the bundled marker, and rows with an empty
            ' code. Every other code must be in the master.
            gcmd.CommandText = "select * from tblBuzaiK WHERE RoomID<300 OR RoomID>=400 ORDER BY RoomID,syu"
            gdbRD = gcmd.ExecuteReader
            While gdbRD.Read
                strCode = Trim(gdbRD.Item("HinbanB").ToString)
                intSyu = CIntSafty(gdbRD.Item("Syu").ToString)
                If intSyu = 101 Or intSyu = 102 Then
                    'ダクト手配品
                    GoTo NextK
                ElseIf intSyu = 1 Then

                ElseIf strCode = "（同梱）" And intSyu = 4 Then

                ElseIf strCode = "" Then

                Else

                    ' The first code not found in the master sets the result to 1 and ends the
                    ' scan.
                    If chkHinban_Mst(strCode) = 0 Then
                        intResult = 1
                        Exit While
                    End If
                End If
NextK:
            End While
            gdbRD.Close()
        Else
            gcmd.CommandText = "select * from tblHinban ORDER BY RoomID"
            gdbRD = gcmd.ExecuteReader
            While gdbRD.Read
                strCode = Trim(gdbRD.Item("Hinban").ToString)
                ' "#" entries are skipped. The tblBuzai scan below runs only if every tblHinban
                ' code was found.
                If strCode = "#" Then
                    GoTo NextH
                End If
                If chkHinban_Mst(strCode) = 0 Then
                    intResult = 1
                    Exit While
                End If
NextH:
            End While
            gdbRD.Close()

            If intResult = 0 Then
                '部材データチェック
                gcmd.CommandText = "select * from tblBuzai ORDER BY RoomID,syu"
                gdbRD = gcmd.ExecuteReader
                While gdbRD.Read
                    strCode = Trim(gdbRD.Item("HinbanB").ToString)
                    intSyu = CIntSafty(gdbRD.Item("Syu").ToString)
                    ' In tblBuzai, Syu 101, 102 and 99 are skipped, and all other codes are
                    ' checked, including empty ones.
                    If intSyu = 101 Or intSyu = 102 Then
                        'ダクト手配品
                        GoTo NextBK
                    ElseIf intSyu = 99 Then
                        GoTo NextBK
                    Else
                        If chkHinban_Mst(strCode) = 0 Then
                            intResult = 1
                            Exit While
                        End If
                    End If
NextBK:
                End While
                gdbRD.Close()
            End If
        End If

        If gcnDatabase.State = ConnectionState.Open Then
            gcnDatabase.Close()

            ' When the closed connection is the project's target database, the folder's last write
            ' time is set back to gdtKenFolderUpdate. Errors in this step are ignored.
            If gstrTargetKenDataSource = gcnDatabase.DataSource Then
                On Error Resume Next
                IO.Directory.SetLastWriteTime(gstrTargetKenFolder, gdtKenFolderUpdate)

                On Error GoTo 0
            End If
        End If
        chkHinbanRegist = intResult
    End Function
    ''' <summary>
    ''' Returns 1 when the master table MstHin0New has any row whose Hinban or MainPN equals the
    ''' trimmed part number, and 0 otherwise. It calls OpenMstDB before using gcnMstDatabase, and
    ''' the two placeholders are bound in the order they appear.
    ''' </summary>
    Private Function chkHinban_Mst(ByRef strHinban As String) As Short
        chkHinban_Mst = 0
        OpenMstDB()
        Dim cmd As New System.Data.OleDb.OleDbCommand
        cmd.Connection = gcnMstDatabase

        cmd.CommandText = "select * from MstHin0New WHERE (Hinban=? OR MainPN=?) order by Hinban"
        cmd.Parameters.AddWithValue("@Hinban", Trim(strHinban))
        cmd.Parameters.AddWithValue("@MainPN", Trim(strHinban))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader()
        If Not dr.HasRows Then
            chkHinban_Mst = 0
        Else
            dr.Read()
            chkHinban_Mst = 1
        End If
        dr.Close()
    End Function

End Class
