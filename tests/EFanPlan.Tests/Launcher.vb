Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Mono.Data.Sqlite

' The program keeps its state in modules and default forms, so the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The launcher (EFanPlan.exe) as a test starts and drives it. Each instance is a new install for a new
''' user: the program's folder (the one it runs from in the test) gets fresh Mdata and Doc copies from beside
''' this assembly and loses every settings file, and Data/User/Work live in a temporary folder, set in
''' EFanPlan_10.ini by the program's own Ini (the home folder is read once per process, so it cannot
''' move between tests). Mdata\MstEcoNew.DAT is never written: the menu page is reached from behind the
''' expiry check. Modules and forms are Friend, so they are reached by reflection; modal dialogs are
''' answered by a DialogDriver; no window manager runs, so first activations are raised by the driver.
''' </summary>
Friend NotInheritable Class Launcher
    Implements IDisposable

    Friend Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance
    Friend Shared ReadOnly Asm As Assembly = GetType(EFanPlan.frmMain).Assembly

    Public ReadOnly Root As String
    Public ReadOnly Home As String
    Public ReadOnly ProgramFolder As String
    Private ReadOnly mstrArgs() As String

    <DllImport("__Internal", EntryPoint:="mono_runtime_set_main_args")>
    Private Shared Function SetMainArgs(ByVal argc As Integer, ByVal argv() As String) As Integer
    End Function

    Public Sub New()
        Root = Path.Combine(Path.GetTempPath(), "efanplan-" & Guid.NewGuid().ToString("N"))
        Home = Path.Combine(Root, "home")
        Directory.CreateDirectory(Home)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Home, ".local", "share"))
        mstrArgs = Environment.GetCommandLineArgs()

        ' The folder the program takes as its own (My.Application.Info, first asked by the program's code).
        Activator.CreateInstance(Asm.GetType("EFanPlan.Ini", True), True)
        Dim app As Object = Asm.GetType("EFanPlan.My.MyProject", True).GetProperty("Application", Flags).GetValue(Nothing)
        ProgramFolder = CStr(app.Info.DirectoryPath)

        For Each strFile As String In New String() {"EFanPlan_10.ini", "EFanLink_10.ini", "Mesc.ctl", "FanPlanLayout.ini", "FanPlanLayoutD.ini", "EFanPlanPh00.exe", "EFanPlanPh10.exe"}
            File.Delete(Path.Combine(ProgramFolder, strFile))
        Next
        CopyFolder(Path.Combine(OutputFolder(), "Mdata"), MdataFolder)
        CopyFolder(Path.Combine(OutputFolder(), "Doc"), Path.Combine(ProgramFolder, "Doc"))
        ' The licence document's date is the build's, as shipped.
        File.SetLastWriteTime(Path.Combine(ProgramFolder, "Doc", "EULA.VDE3"), File.GetLastWriteTime(Path.Combine(OutputFolder(), "Doc", "EULA.VDE3")))

        WriteSettings(Nothing)
        CloseDatabases()
    End Sub

    Public ReadOnly Property MdataFolder As String
        Get
            Return Path.Combine(ProgramFolder, "Mdata")
        End Get
    End Property

    Public Function Folder(ByVal strName As String) As String
        Return Path.Combine(Home, "EFanPlan", strName)
    End Function

    ' The settings file as the program writes it, with the user's folders under Home and the licence
    ' agreement date (Nothing: not agreed yet).
    Public Sub WriteSettings(ByVal strEULA As String)
        Dim ini As Object = Activator.CreateInstance(Asm.GetType("EFanPlan.Ini", True), True)

        SetMember(ini, "strDataFolder", Folder("Data"))
        SetMember(ini, "strUserFolder", Folder("User"))
        SetMember(ini, "strWorkFolder", Folder("Work"))
        SetMember(ini, "strTmpFolderV3", Folder("FanTmp"))
        SetMember(ini, "strPicPQFolder", Folder("JpgPQ"))
        SetMember(ini, "strPictWebFolder", Folder("PicWeb"))
        If strEULA IsNot Nothing Then SetMember(ini, "strEULA", strEULA)
        ini.WriteSettings()
    End Sub

    ' Mesc.ctl beside the program: the mode and the Notes CSV folder.
    Public Sub WriteMesc(ByVal strMode As String, ByVal strEcoIn As String)
        File.WriteAllText(Path.Combine(ProgramFolder, "Mesc.ctl"), "[Settings]" & vbCrLf & "MESC=" & strMode & vbCrLf & "[EcoSettings]" & vbCrLf & "EcoIn=" & strEcoIn & vbCrLf)
    End Sub

    ' A phase program beside the launcher that notes its start: the [Link] section it was handed, in
    ' <Root>/<name>.log. Returns that path.
    Public Function PhaseProgram(ByVal strExe As String) As String
        Dim strLog As String = Path.Combine(Root, strExe & ".log")
        Dim strFile As String = Path.Combine(ProgramFolder, strExe)

        File.WriteAllText(strFile, "#!/bin/sh" & vbLf & "cat EFanLink_10.ini > '" & strLog & ".tmp' && mv '" & strLog & ".tmp' '" & strLog & "'" & vbLf)
        Process.Start("chmod", "+x '" & strFile & "'").WaitForExit()
        Return strLog
    End Function

    ' Waits (pumping messages) for a file another process writes.
    Public Shared Function WaitForFile(ByVal strFile As String) As String
        Dim dtEnd As Date = Now.AddSeconds(30)
        Do Until File.Exists(strFile) OrElse Now > dtEnd
            Application.DoEvents()
            Thread.Sleep(100)
        Loop
        Return If(File.Exists(strFile), ReadLog(strFile), Nothing)
    End Function

    ' A [Link] section a phase program noted (the program writes its INI files in Shift_JIS).
    Public Shared Function ReadLog(ByVal strFile As String) As String
        Return File.ReadAllText(strFile, Text.Encoding.GetEncoding(932))
    End Function

    '===============================================================================
    '  Starting the program
    '===============================================================================

    ' Starts EFanPlan.exe as from its icon (strArgs: the arguments of a return from a phase program):
    ' module state made anew as at a process start, the main form shown, its first activation run.
    Public Function Start(ByVal driver As DialogDriver, ParamArray strArgs() As String) As Form
        Dim lst As New List(Of String) From {Path.Combine(ProgramFolder, "EFanPlan.exe")}

        lst.AddRange(strArgs)
        SetMainArgs(lst.Count, lst.ToArray())
        WaitForLoneInstance()

        SetGlobal("basFanPlanning", "gIni", Activator.CreateInstance(Asm.GetType("EFanPlan.Ini", True), True))
        SetGlobal("basFanPlanning", "L_W", Activator.CreateInstance(Asm.GetType("EFanPlan.Link", True), True))
        SetGlobal("basFanPlanning", "gMesc", Activator.CreateInstance(Asm.GetType("EFanPlan.Mesc", True), True))
        SetGlobal("basFanPlanning", "mintUploadStart", 0S)

        Dim main As Form = DefaultForm("frmMain")
        driver.Start()
        main.Show()
        Application.DoEvents()
        DialogDriver.EnsureActivated(main)
        Application.DoEvents()
        Return main
    End Function

    ' Starts the program and goes on from the initial settings page (次へ) as the user does; the licence
    ' agreement is taken as accepted before. The menu page then shows as it does when the use-by date
    ' has not passed (gboxKigen hidden, gboxMenu shown), which no file can make it do here.
    Public Function StartAtMenu(ByVal driver As DialogDriver, ByVal strCompany As String, ByVal strPerson As String) As Form
        Dim main As Form

        WriteSettings(EulaDate())
        main = Start(driver)
        Ctl(main, "txtSyoki_0").Text = strCompany
        Ctl(main, "txtSyoki_1").Text = strPerson
        Click(main, "cmdNext")
        BehindCheck(main)
        Return main
    End Function

    ' The menu page as the expiry check leaves it when the use-by date has not passed, in place of the
    ' expired panel it shows here.
    Public Shared Sub BehindCheck(ByVal main As Form)
        Assert.True(Ctl(main, "gboxKigen").Visible)
        Ctl(main, "gboxKigen").Visible = False
        Ctl(main, "gboxMenu").Visible = True
        Ctl(main, "lblAcro").Visible = True
    End Sub

    ' The licence document's date as the program stores it once agreed.
    Public Function EulaDate() As String
        Return File.GetLastWriteTime(Path.Combine(ProgramFolder, "Doc", "EULA.VDE3")).ToString("yyyy\/MM\/dd")
    End Function

    ' Another test host or launcher-family program (e.g. of the other test project) would make the
    ' program's own single-instance checks end this process; they are waited out.
    Private Shared Sub WaitForLoneInstance()
        Dim dtEnd As Date = Now.AddMinutes(10)
        Dim strOwn As String = Process.GetCurrentProcess().ProcessName

        Do
            Dim blnOther As Boolean = False
            For Each proc As Process In Process.GetProcesses()
                Dim strName As String = ""
                Try
                    strName = proc.ProcessName
                Catch ex As InvalidOperationException
                End Try
                If proc.Id <> Process.GetCurrentProcess().Id AndAlso (strName = strOwn OrElse strName.ToUpper().StartsWith("EFANPLAN")) Then blnOther = True
            Next
            If Not blnOther OrElse Now > dtEnd Then Exit Do
            Thread.Sleep(1000)
        Loop
    End Sub

    ' Runs the body on its own STA thread as the program's UI thread, then disposes the program's forms
    ' and closes its databases; a failure inside a dialog's action comes back here too.
    Public Sub Run(ByVal driver As DialogDriver, ByVal body As Action)
        Dim err As Exception = Nothing
        Dim th As New Thread(Sub()
                                 Try
                                     body()
                                 Catch ex As Exception
                                     err = ex
                                 Finally
                                     driver.Stop()
                                     CloseForms()
                                     CloseDatabases()
                                 End Try
                                 If err Is Nothing Then err = driver.Failure
                             End Sub)
        th.IsBackground = True
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        If Not th.Join(TimeSpan.FromMinutes(5)) Then Throw New TimeoutException("The program's dialogs did not finish.")
        If err IsNot Nothing Then
            If TypeOf err Is TargetInvocationException Then err = err.InnerException
            Throw New Exception("Dialogs seen: " & String.Join(" / ", driver.Seen) & vbLf & err.Message, err)
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SetMainArgs(mstrArgs.Length, mstrArgs)
        Try
            Directory.Delete(Root, True)
        Catch ex As IOException
        End Try
    End Sub

    Private Shared Sub CloseForms()
        Dim forms As Object = MyForms()

        For Each fi As FieldInfo In forms.GetType().GetFields(Flags)
            If GetType(Form).IsAssignableFrom(fi.FieldType) AndAlso fi.GetValue(forms) IsNot Nothing Then
                DirectCast(fi.GetValue(forms), Form).Dispose()
                fi.SetValue(forms, Nothing)
            End If
        Next
    End Sub

    Private Shared Sub CloseDatabases()
        For Each strName As String In New String() {"basFanPlanning.gcnDatabase", "basFanPlanning.gcnMstDatabase", "basFanPlanning.gcnKenmeiDatabase", "basFanPlanning.gcnMstKaisyaDatabase", "basFigure.gcnMstHinAutoPESDatabase", "basFigure.gcnMstHinAutoSPDatabase"}
            Dim cn As Object = GetGlobal(strName.Split("."c)(0), strName.Split("."c)(1))
            If cn.State = ConnectionState.Open Then cn.Close()
        Next
    End Sub

    '===============================================================================
    '  Forms and modules
    '===============================================================================

    Private Shared Function MyForms() As Object
        Return Asm.GetType("EFanPlan.My.MyProject", True).GetProperty("Forms", Flags).GetValue(Nothing)
    End Function

    ' The program's default instance (My.Forms.<name>), as its modules use it.
    Public Shared Function DefaultForm(ByVal strName As String) As Form
        Dim forms As Object = MyForms()
        Return DirectCast(forms.GetType().GetProperty(strName, Flags).GetValue(forms), Form)
    End Function

    Public Shared Function Ctl(ByVal f As Control, ByVal strName As String) As Control
        Return f.Controls.Find(strName, True)(0)
    End Function

    ' A button as the user clicks it (its Click handlers run).
    Public Shared Sub Click(ByVal f As Control, ByVal strName As String)
        DirectCast(Ctl(f, strName), Button).PerformClick()
    End Sub

    Public Shared Sub InvokeHandler(ByVal f As Form, ByVal strName As String, ByVal sender As Object, ByVal e As EventArgs)
        f.GetType().GetMethod(strName, Flags).Invoke(f, New Object() {sender, e})
    End Sub

    ' Holds (or lets go of) the Shift key as the X11 keyboard state that Control.ModifierKeys reads.
    Public Shared Sub HoldShift(ByVal blnDown As Boolean)
        Dim kb As Object = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11", True).GetField("Keyboard", Flags).GetValue(Nothing)
        Dim table() As Byte = DirectCast(kb.GetType().GetField("key_state_table", Flags).GetValue(kb), Byte())
        table(CInt(Keys.ShiftKey)) = If(blnDown, CByte(&H80), CByte(0))
    End Sub

    Public Shared Function GetGlobal(ByVal strModule As String, ByVal strName As String) As Object
        Return Asm.GetType("EFanPlan." & strModule, True).GetField(strName, Flags).GetValue(Nothing)
    End Function

    Public Shared Sub SetGlobal(ByVal strModule As String, ByVal strName As String, ByVal objValue As Object)
        Asm.GetType("EFanPlan." & strModule, True).GetField(strName, Flags).SetValue(Nothing, objValue)
    End Sub

    Public Shared Function Ini(ByVal strName As String) As Object
        Return GetMember(GetGlobal("basFanPlanning", "gIni"), strName)
    End Function

    Public Shared Function Link(ByVal strName As String) As Object
        Return GetMember(GetGlobal("basFanPlanning", "L_W"), strName)
    End Function

    Public Shared Function GetMember(ByVal obj As Object, ByVal strName As String) As Object
        Return obj.GetType().GetField(strName, Flags).GetValue(obj)
    End Function

    Public Shared Sub SetMember(ByVal obj As Object, ByVal strName As String, ByVal objValue As Object)
        Dim fi As FieldInfo = obj.GetType().GetField(strName, Flags)
        fi.SetValue(obj, Convert.ChangeType(objValue, fi.FieldType))
    End Sub

    '===============================================================================
    '  Files and databases
    '===============================================================================

    ' The folder of this assembly (not the shadow copy it runs from), where the build puts Mdata and Doc.
    Public Shared Function OutputFolder() As String
        Return Path.GetDirectoryName(New Uri(GetType(Launcher).Assembly.CodeBase).LocalPath)
    End Function

    Private Shared Sub CopyFolder(ByVal strFrom As String, ByVal strTo As String)
        If Directory.Exists(strTo) Then Directory.Delete(strTo, True)
        Directory.CreateDirectory(strTo)
        For Each strFile As String In Directory.GetFiles(strFrom)
            File.Copy(strFile, Path.Combine(strTo, Path.GetFileName(strFile)))
        Next
    End Sub

    ' An INI value as the program wrote it.
    Public Shared Function IniValue(ByVal strFile As String, ByVal strKey As String) As String
        For Each strLine As String In File.ReadAllLines(strFile, Text.Encoding.GetEncoding(932))
            If strLine.StartsWith(strKey & "=") Then Return strLine.Substring(strKey.Length + 1)
        Next
        Return Nothing
    End Function

    Public Shared Sub Execute(ByVal strDb As String, ByVal strSql As String)
        Using cn As New SqliteConnection("Data Source=" & strDb)
            cn.Open()
            Using cmd As New SqliteCommand(strSql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' The rows of a query, columns joined by "|", rows by ";".
    Public Shared Function ReadRows(ByVal strDb As String, ByVal strSql As String) As String
        Dim lst As New List(Of String)

        Using cn As New SqliteConnection("Data Source=" & strDb)
            cn.Open()
            Using cmd As New SqliteCommand(strSql, cn)
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    Do While rd.Read()
                        lst.Add(String.Join("|", Enumerable.Range(0, rd.FieldCount).Select(Function(i) rd(i).ToString())))
                    Loop
                End Using
            End Using
        End Using
        Return String.Join(";", lst)
    End Function

    ' A project as a finished phase program leaves it in the data folder: the template with the
    ' project's record and plan (and its row in the project list when blnListed).
    Public Function SaveProject(ByVal strKanriNo As String, ByVal strKenmei As String, ByVal strEditDate As String, ByVal blnListed As Boolean) As String
        Dim strDb As String = Path.Combine(Folder("Data"), strKanriNo, "EFanPlan.mdb")
        Dim strList As String = Path.Combine(Folder("Data"), "EKenmeiDB.mdb")

        Directory.CreateDirectory(Path.GetDirectoryName(strDb))
        File.Copy(Path.Combine(MdataFolder, "EFanPlanOriginal.mdb"), strDb)
        Execute(strDb, "INSERT INTO tblBukken (RecNo, KanriNo, Kenmei, EditDate) VALUES (1, '" & strKanriNo & "', '" & strKenmei & "', '" & strEditDate & "')")
        Execute(strDb, "DELETE FROM tblPlan")
        Execute(strDb, "INSERT INTO tblPlan (PlanGroupNo, PlanNo, PlanName) VALUES (1, 21, 'Ｑ－ｈｉシステム')")
        If blnListed Then
            If Not File.Exists(strList) Then File.Copy(Path.Combine(MdataFolder, "EKenmeiDB.mdb"), strList)
            Execute(strList, "INSERT INTO tblKenmei (KanriNo, Kenmei, EditDate, Plan, PlanNo, Ver) VALUES ('" & strKanriNo & "', '" & strKenmei & "', '" & strEditDate & "', 'Ｑ－ｈｉシステム', 21, 'Ver.6.00')")
        End If
        Return strDb
    End Function

End Class

''' <summary>
''' Answers the program's modal dialogs as they open: each tick takes the topmost modal form once, runs its
''' first activation when no window manager gave it one, notes it (a program form by its class name, a
''' message box as "MessageBox:" and its text, the folder dialog as "FolderBrowser") and runs the next action queued for that name. Unexpected
''' dialogs are cancelled (message boxes: OK, or No when they ask).
''' </summary>
Friend Class DialogDriver
    Public ReadOnly Seen As New List(Of String)
    Public Failure As Exception
    Private ReadOnly mActions As New Dictionary(Of String, Queue(Of Action(Of Form)))
    Private ReadOnly mDone As New List(Of Form)
    Private WithEvents mTimer As System.Windows.Forms.Timer

    Public Sub Add(ByVal strName As String, ByVal act As Action(Of Form))
        If Not mActions.ContainsKey(strName) Then mActions(strName) = New Queue(Of Action(Of Form))
        mActions(strName).Enqueue(act)
    End Sub

    ' The next message box is answered with the given button.
    Public Sub Answer(ByVal result As DialogResult)
        Add("MessageBox", Sub(f) f.DialogResult = result)
    End Sub

    Public Sub Start()
        If mTimer Is Nothing Then
            mTimer = New System.Windows.Forms.Timer With {.Interval = 200}
            mTimer.Start()
        End If
    End Sub

    Public Sub [Stop]()
        If mTimer IsNot Nothing Then mTimer.Dispose()
        mTimer = Nothing
    End Sub

    ' The text of a message box (Mono's message box form keeps it in a field).
    Public Shared Function MessageText(ByVal f As Form) As String
        Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", Launcher.Flags)
        Return If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
    End Function

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        Dim top As Form = Nothing
        Dim strName As String

        mDone.RemoveAll(Function(f) f.IsDisposed OrElse Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f.Visible AndAlso f.Modal Then top = f
        Next
        If top Is Nothing OrElse mDone.Contains(top) Then Exit Sub
        mDone.Add(top)

        If top.GetType().Assembly Is Launcher.Asm Then
            strName = top.GetType().Name
            EnsureActivated(top)
            Seen.Add(strName)
        ElseIf top.GetType().Name = "DialogForm" Then
            strName = "FolderBrowser"
            Seen.Add(strName)
        Else
            strName = "MessageBox"
            Seen.Add(strName & ":" & MessageText(top))
        End If
        Dim act As Action(Of Form) = Sub(f) f.DialogResult = If(strName = "MessageBox", If(MessageText(f).Contains("？"), DialogResult.No, DialogResult.OK), DialogResult.Cancel)
        If mActions.ContainsKey(strName) AndAlso mActions(strName).Count > 0 Then act = mActions(strName).Dequeue()
        ' Run from the message loop, so that a dialog the action opens is answered by later ticks.
        top.BeginInvoke(Sub()
                            Try
                                act(top)
                            Catch ex As Exception
                                If Failure Is Nothing Then Failure = ex
                                If Not top.IsDisposed Then top.DialogResult = DialogResult.Cancel
                            End Try
                        End Sub)
    End Sub

    ' The folder dialog (FolderBrowserDialog): the folder chosen in its tree, then OK.
    Public Shared Sub ChooseFolder(ByVal f As Form, ByVal strFolder As String)
        Dim dlg As Object = f.GetType().GetField("owner", Launcher.Flags).GetValue(f)

        dlg.SelectedPath = strFolder
        dlg.GetType().GetMethod("OnClickOKButton", Launcher.Flags).Invoke(dlg, New Object() {Nothing, EventArgs.Empty})
    End Sub

    ' The first activation of a form (its setup runs while Tag is "Initialize").
    Public Shared Sub EnsureActivated(ByVal f As Form)
        If CStr(f.Tag) = "Initialize" Then
            GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {EventArgs.Empty})
        End If
    End Sub
End Class
