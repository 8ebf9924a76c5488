' Stand-in for the phase programs EFanPlanPh00..Ph03 (物件情報・図面取込・縮尺・部屋設定), which are not in this source : puts a sample drawing, rooms and plan into the work copy, writes [Link] and starts EFanPlanPh04.exe.
Option Strict Off
Option Explicit On

Imports Mono.Data.Sqlite

'*******************************************************************
' ランチャー(EFanPlan.exe)から受け取った物件（[Link]の管理Noと作業フォルダの
' EFanPlan.mdb）、またはコマンドラインの管理Noで、
'   1. 作業コピーが無ければ Mdata\EFanPlanOriginal.mdb から作る
'   2. 部屋が無ければ見本の図面・部屋・プラン（EFanPlanPh00.sample.sql）を入れる
'   3. 物件情報から機器選定(Ph04)が読む[Link]の値を書く（PhaseNo=7）
'   4. EFanPlanPh04.exe を起動する
'*******************************************************************
Module basPh00

    Private Const mcstrSample As String = "EFanPlanPh00.sample.sql"     '見本データ(SQL)
    Private Const mcstrPh04 As String = "EFanPlanPh04"                  '機器選定プログラム

    Public Sub Main()
        Dim gIni As New Ini
        Dim L_W As New Link
        Dim strArgs() As String = Environment.GetCommandLineArgs()
        Dim strKanriNo As String
        Dim strFolder As String
        Dim strDB As String
        Dim cn As SqliteConnection
        Dim intWait As Short
        Dim strExe As String

        Try
            ChDir(My.Application.Info.DirectoryPath)

            '管理No：コマンドラインの指定、無ければランチャーが渡した[Link]
            strKanriNo = Trim(L_W.KanriNo)
            If strArgs.Length > 1 Then strKanriNo = Trim(strArgs(1))
            If strKanriNo = "" Then
                MsgBox("管理Noがありません。" & vbCrLf & "EFanPlan.EXEから起動するか、管理Noを指定して下さい。", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If

            '作業コピーが無い時は物件の原本から作る
            strFolder = gIni.strWorkFolder & "\" & strKanriNo
            strDB = strFolder & "\EFanPlan.mdb"
            If My.Computer.FileSystem.FileExists(strDB) = False Then
                If My.Computer.FileSystem.FileExists(gIni.strMstaFolder & "\EFanPlanOriginal.mdb") = False Then
                    MsgBox("ファイルが見つかりません。" & vbCrLf & gIni.strMstaFolder & "\EFanPlanOriginal.mdb", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    Exit Sub
                End If
                My.Computer.FileSystem.CreateDirectory(strFolder)
                My.Computer.FileSystem.CopyFile(gIni.strMstaFolder & "\EFanPlanOriginal.mdb", strDB, True)
            End If

            cn = New SqliteConnection("Data Source=" & strDB.Replace("\", "/"))
            cn.Open()

            '部屋が無い時は見本の図面・部屋・プランを入れる
            If CountRows(cn, "tblRoom") = 0 Then
                ExecuteScript(cn, My.Application.Info.DirectoryPath & "\" & mcstrSample)
            End If
            SetBukken(cn, strKanriNo)

            '機器選定が読む[Link]の値
            L_W.KanriNo = strKanriNo
            ReadBukken(cn, L_W)
            ReadFloor(cn, L_W)
            ReadPlan(cn, L_W)
            L_W.ZumenCnt = CountRows(cn, "tblZumen")
            L_W.ZumenID = 1
            L_W.PhaseNo = 7
            cn.Close()
            L_W.WriteSettings()

            ' The path is joined with the system's separator: Mono takes the program's folder from it.
            strExe = System.IO.Path.Combine(My.Application.Info.DirectoryPath, mcstrPh04 & ".exe")
            If System.IO.File.Exists(strExe) = False Then
                MsgBox("ファイルが見つかりません。" & vbCrLf & mcstrPh04 & ".exe", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If

            '前の機器選定が終わるまで待つ（二重起動のチェックに掛からないように）
            For intWait = 1 To 100
                If IsRunning(strExe) = False Then Exit For
                Threading.Thread.Sleep(100)
            Next intWait
            Process.Start(strExe)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End Try
    End Sub

    '起動中か（Monoでは他のプロセスが実行環境の名前で見えるので、コマンドラインのプログラムファイルで探す）
    Private Function IsRunning(ByVal strExe As String) As Boolean
        Dim strArg As String

        For Each p As Process In Process.GetProcesses()
            If p.Id <> Process.GetCurrentProcess().Id Then
                Try
                    If p.ProcessName = mcstrPh04 Then Return True
                    If System.IO.File.Exists("/proc/" & p.Id & "/cmdline") Then
                        For Each strArg In System.IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Split(Chr(0))
                            If strArg <> "" AndAlso System.IO.Path.GetFullPath(strArg.Replace("\", "/")) = strExe Then Return True
                        Next
                    End If
                Catch ex As Exception
                    '終了したプロセス
                End Try
            End If
        Next
        Return False
    End Function

    '行数
    Private Function CountRows(ByVal cn As SqliteConnection, ByVal strTable As String) As Integer
        Dim cmd As New SqliteCommand("select count(*) from " & strTable, cn)
        Return CInt(cmd.ExecuteScalar())
    End Function

    '見本データ(SQL文の並び)を実行する
    Private Sub ExecuteScript(ByVal cn As SqliteConnection, ByVal strFile As String)
        Dim cmd As New SqliteCommand(System.IO.File.ReadAllText(strFile.Replace("\", "/"), System.Text.Encoding.UTF8), cn)
        cmd.ExecuteNonQuery()
    End Sub

    '物件情報の管理No（見本の物件行はまだ管理Noを持たない）
    Private Sub SetBukken(ByVal cn As SqliteConnection, ByVal strKanriNo As String)
        Dim cmd As New SqliteCommand("UPDATE tblBukken SET KanriNo=@KanriNo WHERE KanriNo IS NULL OR KanriNo=''", cn)
        cmd.Parameters.AddWithValue("@KanriNo", strKanriNo)
        cmd.ExecuteNonQuery()
    End Sub

    '物件情報(tblBukken)→件名・周波数・地域・換気回数など（コードの無い項目は[Link]のまま）
    Private Sub ReadBukken(ByVal cn As SqliteConnection, ByVal L_W As Link)
        Dim cmd As New SqliteCommand("select * from tblBukken", cn)
        Dim rd As SqliteDataReader = cmd.ExecuteReader()
        If rd.Read() Then
            L_W.Kenmei = rd("Kenmei").ToString
            '電源 0:50Hz 1:60Hz
            Select Case rd("PowerSourceCode").ToString
                Case "0"
                    L_W.Hz = 50
                Case "1"
                    L_W.Hz = 60
            End Select
            '換気回数 0:0.3回/h 1:0.5回/h 2:0.7回/h
            Select Case rd("VentilationCountCode").ToString
                Case "0"
                    L_W.Vent = 0.3
                Case "1"
                    L_W.Vent = 0.5
                Case "2"
                    L_W.Vent = 0.7
            End Select
            '地域 0～7（１～８地域）
            If IsNumeric(rd("LocationCodeNew").ToString) AndAlso CInt(rd("LocationCodeNew")) >= 0 AndAlso CInt(rd("LocationCodeNew")) <= 7 Then
                L_W.Location = CShort(rd("LocationCodeNew"))
            End If
            If IsNumeric(rd("FireAreaCode").ToString) Then L_W.FireArea = CShort(rd("FireAreaCode"))
            If IsNumeric(rd("KenzaiCode").ToString) Then L_W.Kenzai = CShort(rd("KenzaiCode"))
            If IsNumeric(rd("VentChk").ToString) Then L_W.VentChk = CShort(rd("VentChk"))
        End If
        rd.Close()
    End Sub

    '階名（部屋の階ID 1～9 → Floor_1～Floor_9）
    Private Sub ReadFloor(ByVal cn As SqliteConnection, ByVal L_W As Link)
        Dim cmd As New SqliteCommand("select * from tblRoom order by SeqNumber", cn)
        Dim rd As SqliteDataReader
        Dim intFloor As Short

        For intFloor = 1 To 9
            CallByName(L_W, "Floor_" & intFloor, CallType.Let, "")
        Next intFloor
        rd = cmd.ExecuteReader()
        Do While rd.Read()
            If IsNumeric(rd("FloorID").ToString) Then
                intFloor = CShort(rd("FloorID"))
                If intFloor >= 1 And intFloor <= 9 Then
                    CallByName(L_W, "Floor_" & intFloor, CallType.Let, rd("FloorNew").ToString)
                End If
            End If
        Loop
        rd.Close()
    End Sub

    '換気プラン(tblPlan)
    Private Sub ReadPlan(ByVal cn As SqliteConnection, ByVal L_W As Link)
        Dim cmd As New SqliteCommand("select * from tblPlan", cn)
        Dim rd As SqliteDataReader = cmd.ExecuteReader()
        If rd.Read() Then
            If IsNumeric(rd("PlanNo").ToString) Then L_W.PlanNo = CShort(rd("PlanNo"))
            L_W.PlanName = rd("PlanName").ToString
            If IsNumeric(rd("PlanGroupNo").ToString) Then L_W.PlanGroupNo = CShort(rd("PlanGroupNo"))
        End If
        rd.Close()
    End Sub

End Module
