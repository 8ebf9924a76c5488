Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Threading
Imports Mono.Data.Sqlite

' What the tests of EFanPlanPh04 share: a work copy of the project template (Mdata beside this assembly)
' holding the sample house of the phase stand-in (stubs/EFanPlanPh00/sample.sql, copied beside this
' assembly: plan 21 of group 1, rooms on 1F and 2F) in a HOME of its own, the program's main form shown on
' an STA thread of its own with its modal dialogs answered from a timer, and reflection on the program's
' modules and controls (they are Friend). The temporary folders are deleted by DeleteTempFolders, which
' each test class calls from its Dispose.
Friend Module Ph04TestSupport

    Friend Const mcFlags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance
    Friend ReadOnly mAsm As Assembly = GetType(EFanPlanPh04.frmMain).Assembly
    Friend Const mcKenmei As String = "サンプル邸 新築工事"

    Private ReadOnly mlstTemp As New List(Of String)

    '===============================================================================
    '  The program
    '===============================================================================

    ' A work copy of the project template with the sample house, and the program's folders and [Link]
    ' values pointing at it, as the phase stand-in leaves them. HOME is a new temporary folder. Returns
    ' the work copy's path.
    Friend Function NewProject(ByVal strKanriNo As String) As String
        Dim strHome As String = NewTempFolder("ph04-")
        Dim strWork As String = Path.Combine(strHome, "EFanPlan", "Work")
        Dim strDb As String = Path.Combine(strWork, strKanriNo, "EFanPlan.mdb")
        Dim ini As Object = GetGlobal("basFanPlanning", "gIni")
        Dim link As Object = GetGlobal("basFanPlanning", "L_W")

        Directory.CreateDirectory(Path.GetDirectoryName(strDb))
        File.Copy(Path.Combine(MdataFolder(), "EFanPlanOriginal.mdb"), strDb)
        Execute(strDb, File.ReadAllText(SampleSql()))
        Execute(strDb, "UPDATE tblBukken SET KanriNo=?", strKanriNo)

        Environment.SetEnvironmentVariable("HOME", strHome)
        SetMember(ini, "strMstaFolder", MdataFolder())
        SetMember(ini, "strWorkFolder", strWork)
        SetMember(ini, "strDataFolder", Path.Combine(strHome, "EFanPlan", "Data"))
        SetMember(ini, "strUserFolder", Path.Combine(strHome, "EFanPlan", "User"))
        SetMember(ini, "strPictFolder", Path.Combine(strHome, "PicData"))
        SetMember(ini, "intEcoMode", 0)
        SetMember(ini, "intCustomer", 0)
        SetMember(link, "KanriNo", strKanriNo)
        SetMember(link, "Kenmei", mcKenmei)
        SetMember(link, "PhaseNo", 7)
        SetMember(link, "Hz", 50)
        SetMember(link, "Hz_chg", 0)
        SetMember(link, "Vent", 0.5)
        SetMember(link, "Location", 5)
        SetMember(link, "ZumenCnt", 0)
        SetMember(link, "ZumenID", 1)
        SetMember(link, "Floor_1", "1F")
        SetMember(link, "Floor_2", "2F")
        Return strDb
    End Function

    ' The phase stand-in's sample, copied beside this assembly by the test project.
    Friend Function SampleSql() As String
        Return Path.Combine(Path.GetDirectoryName(MdataFolder()), "sample.sql")
    End Function

    ' A new folder in the temporary folder, deleted by DeleteTempFolders.
    Friend Function NewTempFolder(ByVal strPrefix As String) As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), strPrefix & Guid.NewGuid().ToString("N"))

        Directory.CreateDirectory(strDir)
        mlstTemp.Add(strDir)
        Return strDir
    End Function

    ' Deletes the temporary folders of the test (its HOME and program copies).
    Friend Sub DeleteTempFolders()
        For Each strDir As String In mlstTemp
            If Directory.Exists(strDir) Then Directory.Delete(strDir, True)
        Next
        mlstTemp.Clear()
    End Sub

    ' Points the program at the shipped masters and opens them as the program does: normal mode,
    ' plan group 1, 50 Hz.
    Friend Sub OpenMasters()
        Dim ini As Object = GetGlobal("basFanPlanning", "gIni")
        Dim link As Object = GetGlobal("basFanPlanning", "L_W")

        SetMember(ini, "strMstaFolder", MdataFolder())
        SetMember(ini, "intEcoMode", 0)
        SetMember(ini, "intCustomer", 0)
        SetMember(link, "PlanGroupNo", 1)
        SetMember(link, "Hz", 50)
        mAsm.GetType("EFanPlanPh04.basCommon", True).InvokeMember("OpenMstDB", BindingFlags.InvokeMethod Or mcFlags, Nothing, Nothing, Nothing)
        mAsm.GetType("EFanPlanPh04.basFigure", True).InvokeMember("OpenAutoPESDB", BindingFlags.InvokeMethod Or mcFlags, Nothing, Nothing, Nothing)
        mAsm.GetType("EFanPlanPh04.basFigure", True).InvokeMember("OpenAutoSPDB", BindingFlags.InvokeMethod Or mcFlags, Nothing, Nothing, Nothing)
    End Sub

    ' Shows the main form (its Load runs the program's own start checks and set-up) and runs its
    ' first activation (the start path) with the driver answering the dialogs. Under a window
    ' manager the activation also comes by itself; the form's Tag makes it run once.
    Friend Function StartMain(ByVal driver As DialogDriver) As Form
        Dim main As Form = DefaultForm("frmMain")

        driver.Start()
        main.Show()
        Application.DoEvents()
        EnsureActivated(main)
        Application.DoEvents()
        Return main
    End Function

    ' Disposes the default instances the test used (the next use makes new ones) and closes the
    ' project database, without the main form's closing path (which would copy the project).
    Friend Sub CloseAll()
        Dim forms As Object = MyForms()

        For Each fi As FieldInfo In forms.GetType().GetFields(mcFlags)
            If GetType(Form).IsAssignableFrom(fi.FieldType) AndAlso fi.GetValue(forms) IsNot Nothing Then
                DirectCast(fi.GetValue(forms), Form).Dispose()
                fi.SetValue(forms, Nothing)
            End If
        Next
        Dim cnProject As Object = GetGlobal("basFanPlanning", "gcnDatabase")
        cnProject.Close()
    End Sub

    ' Runs the body on its own STA thread with a message loop of its own, as the program's UI thread,
    ' then disposes the program's forms; a failure inside a dialog's action comes back here too.
    Friend Sub RunUi(ByVal driver As DialogDriver, ByVal body As Action)
        Dim err As Exception = Nothing
        Dim th As New Thread(Sub()
                                 Try
                                     body()
                                 Catch ex As Exception
                                     err = ex
                                 End Try
                                 ' A failed dialog action is the cause of what follows it.
                                 If driver IsNot Nothing AndAlso driver.Failure IsNot Nothing Then err = driver.Failure
                                 Try
                                     If driver IsNot Nothing Then driver.Stop()
                                     CloseAll()
                                 Catch ex As Exception
                                     If err Is Nothing Then err = ex
                                 End Try
                             End Sub)
        th.IsBackground = True
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        If Not th.Join(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("The program's dialogs did not finish.")
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(If(TypeOf err Is TargetInvocationException, err.InnerException, err)).Throw()
    End Sub

    Friend Function Link(ByVal strName As String) As Object
        Return GetMember(GetGlobal("basFanPlanning", "L_W"), strName)
    End Function

    Friend Function Hinmei(ByVal strHinban As String) As String
        Return CStr(mAsm.GetType("EFanPlanPh04.basSetData", True).InvokeMember("SetHinmei", BindingFlags.InvokeMethod Or mcFlags, Nothing, Nothing, New Object() {strHinban}))
    End Function

    ' Cells of one column (trimmed text) from row 3 on.
    Friend Function Column(ByVal grid As Object, ByVal intCol As Integer) As List(Of String)
        Dim lst As New List(Of String)
        Dim i As Integer

        For i = 3 To grid.Rows.Count - 1
            lst.Add(Trim(CStr(grid(i, intCol))))
        Next
        Return lst
    End Function

    ' First data row whose room name (column 2 of flexSelect, 1 of flexOther) is the given one.
    Friend Function RowOf(ByVal g As Object, ByVal strRoom As String, Optional ByVal intCol As Integer = 2) As Integer
        For i As Integer = g.Rows.Fixed To g.Rows.Count - 1
            If Trim(CStr(g(i, intCol))) = strRoom Then Return i
        Next
        Throw New InvalidOperationException("No row for " & strRoom)
    End Function

    ' Selects the first row of the constant-ventilation grid with the model, for 品番変更.
    Friend Function SelectRow(ByVal main As Form, ByVal strHinban As String) As Integer
        Dim flex As Object = Grid(main, "flexSelect")
        Dim i As Integer

        For i = 3 To flex.Rows.Count - 1
            If Trim(CStr(flex(i, 23))) = strHinban Then
                flex.Row = i
                Return i
            End If
        Next
        Throw New Xunit.Sdk.XunitException(strHinban & " is not in the room grid.")
    End Function

    ' A duct kind by its code: the combo and the hidden code list run in parallel.
    Friend Sub SelectDuct(ByVal f As Object, ByVal strCombo As String, ByVal strCode As String)
        Dim lst As ListBox = DirectCast(Ctl(f, "lstSyurui"), ListBox)
        Dim i As Integer = lst.Items.IndexOf(strCode)

        Assert.True(i >= 0, strCode & " is not in the duct kinds.")
        DirectCast(Ctl(f, strCombo), ComboBox).SelectedIndex = i
    End Sub

    ' A notch button as the mouse presses it: the button takes the focus, then the click.
    Friend Sub PressNotch(ByVal d As Form, ByVal intNotch As Integer)
        Dim btn As Button = DirectCast(Ctl(d, "cmdCalc_" & intNotch), Button)

        If Not btn.Focus() Then SetMember(d, "mintNoti_On", 1S)
        btn.PerformClick()
    End Sub

    '===============================================================================
    '  Dialogs
    '===============================================================================

    ' Answers the modal dialogs as they open: each tick takes the topmost modal form once, runs its
    ' first activation when no window manager gave it one, notes its name (a message box as
    ' "MessageBox:" and its caption) and runs the next action queued for that name (for a message
    ' box, else for "MessageBox"). Unexpected dialogs are cancelled; a failed action is kept.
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

        Public Sub Start()
            mTimer = New System.Windows.Forms.Timer With {.Interval = 200}
            mTimer.Start()
        End Sub

        Public Sub [Stop]()
            If mTimer IsNot Nothing Then mTimer.Dispose()
        End Sub

        Private Function HasAction(ByVal strName As String) As Boolean
            Return mActions.ContainsKey(strName) AndAlso mActions(strName).Count > 0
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

            If top.GetType().Assembly Is mAsm Then
                strName = top.GetType().Name
                EnsureActivated(top)
                Seen.Add(strName)
            Else
                strName = "MessageBox:" & top.Text
                Seen.Add(strName)
                If Not HasAction(strName) Then strName = "MessageBox"
            End If
            Dim act As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Cancel
            If HasAction(strName) Then act = mActions(strName).Dequeue()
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
    End Class

    Friend Sub EnsureActivated(ByVal f As Form)
        If CStr(f.Tag) = "Initialize" Then
            GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {EventArgs.Empty})
        End If
    End Sub

    Friend Sub ClickButton(ByVal f As Object, ByVal strName As String)
        DirectCast(Ctl(f, strName), Button).PerformClick()
    End Sub

    ' A control of a form by its name (WithEvents fields are properties).
    Friend Function Ctl(ByVal f As Object, ByVal strName As String) As Control
        Dim pi As PropertyInfo = f.GetType().GetProperty(strName, mcFlags)
        If pi IsNot Nothing Then Return DirectCast(pi.GetValue(f), Control)
        Return DirectCast(f, Control).Controls.Find(strName, True)(0)
    End Function

    Friend Function Grid(ByVal f As Object, ByVal strName As String) As Object
        Return Ctl(f, strName)
    End Function

    ' Calls an event handler of a form as its event does (EventArgs.Empty when no e is given).
    Friend Sub InvokeHandler(ByVal f As Form, ByVal strName As String, ByVal sender As Object, Optional ByVal e As EventArgs = Nothing)
        f.GetType().GetMethod(strName, mcFlags).Invoke(f, New Object() {sender, If(e, EventArgs.Empty)})
    End Sub

    '===============================================================================
    '  Reflection and databases
    '===============================================================================

    Friend Function MyForms() As Object
        Return mAsm.GetType("EFanPlanPh04.My.MyProject", True).GetProperty("Forms", mcFlags).GetValue(Nothing)
    End Function

    ' The program's default instance (My.Forms.<name>), as its modules use it.
    Friend Function DefaultForm(ByVal strName As String) As Form
        Dim forms As Object = MyForms()
        Return DirectCast(forms.GetType().GetProperty(strName, mcFlags).GetValue(forms), Form)
    End Function

    Friend Function GetGlobal(ByVal strModule As String, ByVal strName As String) As Object
        Return mAsm.GetType("EFanPlanPh04." & strModule, True).GetField(strName, mcFlags).GetValue(Nothing)
    End Function

    Friend Sub SetGlobal(ByVal strModule As String, ByVal strName As String, ByVal objValue As Object)
        Dim fi As FieldInfo = mAsm.GetType("EFanPlanPh04." & strModule, True).GetField(strName, mcFlags)
        fi.SetValue(Nothing, Convert.ChangeType(objValue, fi.FieldType))
    End Sub

    Friend Function GetMember(ByVal obj As Object, ByVal strName As String) As Object
        Return obj.GetType().GetField(strName, mcFlags).GetValue(obj)
    End Function

    Friend Sub SetMember(ByVal obj As Object, ByVal strName As String, ByVal objValue As Object)
        Dim fi As FieldInfo = obj.GetType().GetField(strName, mcFlags)
        fi.SetValue(obj, Convert.ChangeType(objValue, fi.FieldType))
    End Sub

    ' Mdata beside this test assembly (its own folder, not the shadow copy it runs from).
    Friend Function MdataFolder() As String
        Return Path.Combine(Path.GetDirectoryName(New Uri(GetType(Ph04TestSupport).Assembly.CodeBase).LocalPath), "Mdata")
    End Function

    ' A command on a database file, its values bound to the ?s in order.
    Private Function NewCommand(ByVal cn As SqliteConnection, ByVal strSql As String, ByVal args() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(strSql, cn)

        For Each objValue As Object In args
            cmd.Parameters.Add(New SqliteParameter With {.Value = objValue})
        Next
        Return cmd
    End Function

    Friend Sub Execute(ByVal strDb As String, ByVal strSql As String, ByVal ParamArray args() As Object)
        Using cn As New SqliteConnection("Data Source=" & strDb)
            cn.Open()
            Using cmd As SqliteCommand = NewCommand(cn, strSql, args)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' The rows of a query, columns joined by "|", rows by ";".
    Friend Function ReadRows(ByVal strDb As String, ByVal strSql As String, ByVal ParamArray args() As Object) As String
        Dim lst As New List(Of String)

        Using cn As New SqliteConnection("Data Source=" & strDb)
            cn.Open()
            Using cmd As SqliteCommand = NewCommand(cn, strSql, args)
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    Do While rd.Read()
                        lst.Add(String.Join("|", Enumerable.Range(0, rd.FieldCount).Select(Function(i) rd(i).ToString())))
                    Loop
                End Using
            End Using
        End Using
        Return String.Join(";", lst)
    End Function

End Module
