Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports Mono.Data.Sqlite

' Jobs P12 (保存 through frmSave) and P13 (次へ / 戻る / the tool strip with the save check, and 処理メニュー
' through frmCopy back to the launcher) of EFanPlanPh04, run through the program's own main form and
' dialogs. Each test makes its own HOME with a work copy of the project template (Mdata beside this
' assembly) holding the sample house of the phase stand-in (stubs/EFanPlanPh00/sample.sql: plan 21 of
' group 1, rooms on 1F and 2F) and the project list (EKenmeiDB) with its row, shows frmMain and answers the
' modal dialogs from a timer. Modules and controls are Friend, so they are reached by reflection.
<Collection("Ph04 program state")>
Public Class SaveTests

    Private Const mcFlags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance
    Private Shared ReadOnly mAsm As Assembly = GetType(EFanPlanPh04.frmMain).Assembly
    Private Const mcKenmei As String = "サンプル邸 新築工事"

    Private mstrHome As String

    '-------------------------------------------------------------------------------
    '  P12: a change on the screen, saved under the current number, is in Data\<KanriNo> and is read
    '  back the same at the next start
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P12_Save_ChangeIsInDataAndBackAtNextStart()
        Dim strDb As String = NewProject("P12SAVE")
        Dim driver As New DialogDriver()
        Dim before As RowValues = Nothing
        Dim after As RowValues = Nothing
        Dim lstModel As List(Of String) = Nothing
        Dim lstModelAgain As List(Of String) = Nothing
        Dim intSw As Integer
        Dim strData As String = Path.Combine(mstrHome, "EFanPlan", "Data", "P12SAVE", "EFanPlan.mdb")

        ' Room height and remarks of the living room, and the switch setting (両方なし) through 反映.
        driver.Add("MessageBox:スイッチ一括設定", Sub(f) f.DialogResult = DialogResult.Yes)
        driver.Add("frmSave", Sub(f)
                                  DirectCast(Ctl(f, "optSyori_0"), RadioButton).Checked = True
                                  ClickButton(f, "OK_Button")
                              End Sub)
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim flex As Object = Grid(main, "flexSelect")
                          Dim r As Integer = RoomRow(flex, "ＬＤ")

                          flex(r, 8) = "2.70"
                          InvokeHandler(main, "sender_AfterEdit1", flex, New C1.Win.C1FlexGrid.RowColEventArgs(r, 8))
                          flex(r, 43) = "東側の壁に設置"
                          DirectCast(Ctl(main, "cboSW"), ComboBox).SelectedIndex = 1
                          InvokeHandler(main, "cmdSWFlg_Click", Ctl(main, "cmdSWFlg"), EventArgs.Empty)
                          before = New RowValues(flex, r)
                          lstModel = Column(flex, 23)

                          InvokeHandler(main, "cmdSave_Click", Ctl(main, "cmdSave"), EventArgs.Empty)
                      End Sub)
        Assert.Equal(New String() {"MessageBox:スイッチ一括設定", "frmSave"}, driver.Seen.ToArray())

        ' In the work copy and in Data\<KanriNo>: the room, the remarks, the switch models and the setting.
        For Each strFile As String In New String() {strDb, strData}
            Assert.Equal("2.7|53.65", ReadRows(strFile, "select RoomHeight, RoomCapacity from tblRoom where RoomName='ＬＤ'"))
            Assert.Equal("東側の壁に設置", ReadRows(strFile, "select BikouNote from tblHinban where RoomID=1 and RoomIDSub=0 and KikiType=0"))
            Assert.Equal("1", ReadRows(strFile, "select SWFlg from tblKikiBaseFlgNew_0"))
        Next
        Assert.Equal("P12SAVE|" & mcKenmei, ReadRows(Path.Combine(mstrHome, "EFanPlan", "Data", "EKenmeiDB.mdb"), "select KanriNo, Kenmei from tblKenmei"))

        ' The next start reads it back the same.
        driver = New DialogDriver()
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim flex As Object = Grid(main, "flexSelect")
                          after = New RowValues(flex, RoomRow(flex, "ＬＤ"))
                          lstModelAgain = Column(flex, 23)
                          intSw = DirectCast(Ctl(main, "cboSW"), ComboBox).SelectedIndex
                      End Sub)
        Assert.Empty(driver.Seen)
        Assert.Equal(before.ToString(), after.ToString())
        Assert.Equal(lstModel, lstModelAgain)
        Assert.Equal(1, intSw)
    End Sub

    '-------------------------------------------------------------------------------
    '  P12: frmSave's checks of a new number (length, forbidden characters, an existing project), then
    '  a save under the new number that goes on with it: tblKenmei row copied, work folder renamed,
    '  title updated
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P12_SaveAs_NewNumberChecksThenGoOnWithIt()
        Dim strDb As String = NewProject("P12OLD")
        Dim driver As New DialogDriver()
        Dim strData As String = Path.Combine(mstrHome, "EFanPlan", "Data")
        Dim strTitle As String = ""
        Dim lstAfterCheck As New List(Of String)

        Directory.CreateDirectory(Path.Combine(strData, "EXISTS"))
        driver.Add("frmSave", Sub(f)
                                  Dim txt As TextBox = DirectCast(Ctl(f, "TxtKanriNo"), TextBox)
                                  DirectCast(Ctl(f, "optSyori_1"), RadioButton).Checked = True
                                  For Each strNo As String In New String() {"123456789012345678901", "A/B", "EXISTS"}
                                      txt.Text = strNo
                                      ClickButton(f, "OK_Button")
                                      lstAfterCheck.Add(CStr(f.Visible) & "|" & CStr(Directory.Exists(Path.Combine(strData, strNo))))
                                  Next
                                  txt.Text = "P12NEW"
                                  DirectCast(Ctl(f, "chkRev"), CheckBox).Checked = True
                                  ClickButton(f, "OK_Button")
                              End Sub)
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          InvokeHandler(main, "cmdSave_Click", Ctl(main, "cmdSave"), EventArgs.Empty)
                          strTitle = main.Text
                      End Sub)

        ' Each refused number gives its message and leaves the dialog open without a folder.
        Assert.Equal(New String() {"frmSave", "MessageBox:物件ファイル保存の確認", "MessageBox:EFanPlanPh04", "MessageBox:EFanPlanPh04"}, driver.Seen.ToArray())
        Assert.Equal(New String() {"True|False", "True|False", "True|True"}, lstAfterCheck.ToArray())
        ' The copy under the new number, its tblKenmei row copied from the old one, and the program
        ' going on with the new number.
        Assert.Equal("P12NEW", ReadRows(Path.Combine(strData, "P12NEW", "EFanPlan.mdb"), "select KanriNo from tblBukken"))
        Assert.Equal(mcKenmei & "|21", ReadRows(Path.Combine(strData, "EKenmeiDB.mdb"), "select Kenmei, PlanNo from tblKenmei where KanriNo='P12NEW'"))
        Assert.False(Directory.Exists(Path.GetDirectoryName(strDb)))
        Assert.Equal("P12NEW", ReadRows(Path.Combine(mstrHome, "EFanPlan", "Work", "P12NEW", "EFanPlan.mdb"), "select KanriNo from tblBukken"))
        Assert.Equal("P12NEW", CStr(Link("KanriNo")))
        Assert.Equal("V-upⅢ いい換気プラン - 機器選定 - (P12NEW) - " & mcKenmei, strTitle)
    End Sub

    '-------------------------------------------------------------------------------
    '  P13: 次へ, 戻る and a tool-strip jump write the screen back (rooms, models, tblBukken, duct
    '  records of models no longer there) and hand over; the programs of those phases (Ph06, Ph03) are
    '  absent, so the screen stays open and goes on working
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P13_NextBackJump_WriteBackAndStayWhenPhaseIsAbsent()
        Dim strDb As String = NewProject("P13NEXT")
        Dim driver As New DialogDriver()
        Dim lstOpen As New List(Of String)
        Dim lstModel As List(Of String) = Nothing

        ' Duct records: one of a model the living room no longer has, one of the washroom's model.
        Execute(strDb, "INSERT INTO tblDuctPipe (RoomID, RoomIDSub, KikiType, Hinban, DuctCode) VALUES (1, 0, 0, 'ZC-15A', '100'), (4, 0, 0, 'ZC-10A', '100')")
        driver.Add("frmSave", Sub(f) ClickButton(f, "OK_Button"))
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          lstModel = Column(Grid(main, "flexSelect"), 23)
                          InvokeHandler(main, "cmdButton_Click", Ctl(main, "cmdNext"), EventArgs.Empty)
                          lstOpen.Add(CStr(main.Visible) & "|" & CStr(Link("PhaseNo")) & "|" & ReadRows(strDb, "select count(*) from tblHinban where KikiType=0"))
                          InvokeHandler(main, "cmdButton_Click", Ctl(main, "cmdExit"), EventArgs.Empty)
                          lstOpen.Add(CStr(main.Visible) & "|" & CStr(Link("PhaseNo")))
                          ClickTool(main, "tlsMenuBtn4")
                          lstOpen.Add(CStr(main.Visible) & "|" & CStr(Link("PhaseNo")))
                          ' Still working: a save afterwards runs on the reopened project.
                          InvokeHandler(main, "cmdSave_Click", Ctl(main, "cmdSave"), EventArgs.Empty)
                      End Sub)

        Assert.Equal(New String() {"frmSave"}, driver.Seen.ToArray())
        Assert.Equal(New String() {"True|7|" & CStr(lstModel.Count), "True|7", "True|7"}, lstOpen.ToArray())
        Assert.Equal(String.Join("|", lstModel.Where(Function(s) s <> "")), ReadRows(strDb, "select Hinban from tblHinban where KikiType=0 and Hinban<>'#' order by RoomID, RoomIDSub").Replace(";", "|"))
        Assert.Equal("0|0|1", ReadRows(strDb, "select Judge_Sw, Judge_SwQ, DuctRASA from tblBukken"))
        Assert.Equal("4|ZC-10A", ReadRows(strDb, "select RoomID, Hinban from tblDuctPipe"))
        Assert.True(File.Exists(Path.Combine(mstrHome, "EFanPlan", "Data", "P13NEXT", "EFanPlan.mdb")))
    End Sub

    '-------------------------------------------------------------------------------
    '  P13: the save check refuses to go on without a plan; asks (diaKyokuChk) when a room of local
    '  ventilation has no model (OK goes to that list, 無視して次へ goes on); shows the judgement of
    '  the areas, air changes then airflow (Cancel stops, OK goes on and records both in tblBukken)
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P13_SaveCheck_PlanLocalRoomsAndJudgement()
        Dim strDb As String = NewProject("P13CHECK")
        Dim driver As New DialogDriver()
        Dim results As New List(Of String)

        driver.Add("MessageBox:ﾃﾞｰﾀ登録", Sub(f) f.DialogResult = DialogResult.OK)
        driver.Add("diaKyokuChk", Sub(f) ClickButton(f, "OK_Button"))
        For i As Integer = 1 To 2
            driver.Add("diaKyokuChk", Sub(f)
                                          DirectCast(Ctl(f, "chkOK"), CheckBox).Checked = True
                                          ClickButton(f, "OK_Button")
                                      End Sub)
        Next
        driver.Add("MessageBox:ﾃﾞｰﾀ登録", Sub(f) f.DialogResult = DialogResult.Cancel)
        driver.Add("MessageBox:ﾃﾞｰﾀ登録", Sub(f) f.DialogResult = DialogResult.OK)
        driver.Add("MessageBox:ﾃﾞｰﾀ登録", Sub(f) f.DialogResult = DialogResult.OK)
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim flex As Object = Grid(main, "flexSelect")
                          Dim other As Object = Grid(main, "flexOther")

                          ' No plan: refused before anything is written.
                          SetMember(GetGlobal("basFanPlanning", "L_W"), "PlanNo", 0)
                          results.Add(CStr(CallPageOut(main)) & "|" & ReadRows(strDb, "select count(*) from tblHinban"))
                          SetMember(GetGlobal("basFanPlanning", "L_W"), "PlanNo", 21)

                          ' A local-ventilation room without a model.
                          other.Row = 1
                          InvokeHandler(main, "cmdKikiCls_1_Click", Ctl(main, "cmdKikiCls_1"), EventArgs.Empty)
                          results.Add(CStr(CallPageOut(main)) & "|" & CStr(DirectCast(Ctl(main, "optZyouji_1"), RadioButton).Checked) & "|" & ReadRows(strDb, "select count(*) from tblHinban"))

                          ' The whole house short of airflow: the fans of the bathroom and the washroom cleared.
                          DirectCast(Ctl(main, "optZyouji_0"), RadioButton).Checked = True
                          For Each strRoom As String In New String() {"浴室", "洗面所"}
                              flex.Row = RoomRow(flex, strRoom)
                              InvokeHandler(main, "cmdKikiCls_Click", Ctl(main, "cmdKikiCls"), EventArgs.Empty)
                          Next
                          results.Add(Ctl(main, "lblKanki_1").Text)
                          results.Add(CStr(CallPageOut(main)) & "|" & ReadRows(strDb, "select count(*) from tblHinban"))
                          results.Add(CStr(CallPageOut(main)) & "|" & ReadRows(strDb, "select Hinban from tblHinban where KikiType=1 and RoomID=" & CStr(other(1, 15)) & " and RoomIDSub=" & CStr(CInt(Val(CStr(other(1, 24)))))))
                      End Sub)

        Assert.Equal(New String() {"MessageBox:ﾃﾞｰﾀ登録", "diaKyokuChk", "diaKyokuChk", "MessageBox:ﾃﾞｰﾀ登録", "diaKyokuChk", "MessageBox:ﾃﾞｰﾀ登録", "MessageBox:ﾃﾞｰﾀ登録"}, driver.Seen.ToArray())
        Assert.Equal(New String() {"False|0", "False|True|0", "不適合", "False|0", "True|#"}, results.ToArray())
        Assert.Equal("1|1", ReadRows(strDb, "select Judge_Sw, Judge_SwQ from tblBukken"))
    End Sub

    '-------------------------------------------------------------------------------
    '  P13: 処理メニュー saves through frmCopy under the current number, clears the work folder and starts
    '  the launcher as EFanPlan.exe 0 1; the screen closes
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P13_ProcessMenu_SavesAndStartsLauncher()
        Dim strDb As String = NewProject("P13MENU")
        Dim driver As New DialogDriver()
        Dim strExe As String = FakeLauncher()
        Dim blnClosed As Boolean

        driver.Add("frmCopy", Sub(f)
                                  DirectCast(Ctl(f, "optSyori_0"), RadioButton).Checked = True
                                  ClickButton(f, "OK_Button")
                              End Sub)
        Try
            RunUi(driver, Sub()
                              Dim main As Form = StartMain(driver)
                              Dim flex As Object = Grid(main, "flexSelect")
                              flex(RoomRow(flex, "和室"), 43) = "押入れ側"
                              ClickTool(main, "tlsMenuBtn1")
                              blnClosed = Not main.Visible
                          End Sub)
        Finally
            RemoveLauncher(strExe)
        End Try

        Assert.Equal(New String() {"frmCopy"}, driver.Seen.ToArray())
        Assert.True(blnClosed)
        Assert.Equal("0 1", WaitForArgs())
        Assert.Equal("押入れ側", ReadRows(Path.Combine(mstrHome, "EFanPlan", "Data", "P13MENU", "EFanPlan.mdb"), "select BikouNote from tblHinban where RoomID=3 and RoomIDSub=0 and KikiType=0"))
        Assert.False(File.Exists(strDb))
        Assert.Equal("", CStr(Link("KanriNo")))
        Assert.Equal(1S, CShort(Link("PhaseNo")))
    End Sub

    '-------------------------------------------------------------------------------
    '  P13: 処理メニュー with 保存しない discards the changes (nothing in Data) and still goes back
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P13_ProcessMenu_DontSaveDiscards()
        Dim strDb As String = NewProject("P13DISC")
        Dim driver As New DialogDriver()
        Dim strExe As String = FakeLauncher()

        driver.Add("frmCopy", Sub(f)
                                  DirectCast(Ctl(f, "optSyori_2"), RadioButton).Checked = True
                                  ClickButton(f, "OK_Button")
                              End Sub)
        driver.Add("MessageBox:EFanPlanPh04", Sub(f) f.DialogResult = DialogResult.OK)
        Try
            RunUi(driver, Sub()
                              Dim main As Form = StartMain(driver)
                              ClickTool(main, "tlsMenuBtn1")
                          End Sub)
        Finally
            RemoveLauncher(strExe)
        End Try

        Assert.Equal(New String() {"frmCopy", "MessageBox:EFanPlanPh04"}, driver.Seen.ToArray())
        Assert.Equal("0 1", WaitForArgs())
        Assert.False(Directory.Exists(Path.Combine(mstrHome, "EFanPlan", "Data", "P13DISC")))
        Assert.False(Directory.Exists(Path.GetDirectoryName(strDb)))
    End Sub

    '===============================================================================
    '  The program
    '===============================================================================

    ' A work copy of the project template with the sample house, the project list with its row (as the
    ' launcher leaves them), and the program's folders and [Link] values pointing at them. Returns the
    ' work copy's path.
    Private Function NewProject(ByVal strKanriNo As String, <CallerFilePath> Optional ByVal strSource As String = "") As String
        Dim strWork As String
        Dim strData As String
        Dim strDb As String
        Dim ini As Object = GetGlobal("basFanPlanning", "gIni")
        Dim link As Object = GetGlobal("basFanPlanning", "L_W")

        mstrHome = Path.Combine(Path.GetTempPath(), "save-" & Guid.NewGuid().ToString("N"))
        strWork = Path.Combine(mstrHome, "EFanPlan", "Work")
        strData = Path.Combine(mstrHome, "EFanPlan", "Data")
        strDb = Path.Combine(strWork, strKanriNo, "EFanPlan.mdb")
        Directory.CreateDirectory(Path.GetDirectoryName(strDb))
        Directory.CreateDirectory(strData)
        File.Copy(Path.Combine(MdataFolder(), "EFanPlanOriginal.mdb"), strDb)
        Execute(strDb, File.ReadAllText(Path.Combine(Path.GetDirectoryName(strSource), "..", "..", "stubs", "EFanPlanPh00", "sample.sql")))
        Execute(strDb, "UPDATE tblBukken SET KanriNo='" & strKanriNo & "'")
        File.Copy(Path.Combine(MdataFolder(), "EKenmeiDB.mdb"), Path.Combine(strData, "EKenmeiDB.mdb"))
        Execute(Path.Combine(strData, "EKenmeiDB.mdb"), "INSERT INTO tblKenmei (KanriNo, Kenmei, EditDate, Plan, PlanNo, Ver) VALUES ('" & strKanriNo & "', '" & mcKenmei & "', '2024/04/01', 'Ｑ－ｈｉシステム', 21, '6.0')")

        Environment.SetEnvironmentVariable("HOME", mstrHome)
        SetMember(ini, "strMstaFolder", MdataFolder())
        SetMember(ini, "strWorkFolder", strWork)
        SetMember(ini, "strDataFolder", strData)
        SetMember(ini, "strUserFolder", Path.Combine(mstrHome, "EFanPlan", "User"))
        SetMember(ini, "strPictFolder", Path.Combine(mstrHome, "PicData"))
        SetMember(ini, "intEcoMode", 0)
        SetMember(ini, "intCustomer", 0)
        SetMember(ini, "intTASKMode", 1)
        SetMember(ini, "DocDelete", 0)
        SetMember(link, "KanriNo", strKanriNo)
        SetMember(link, "Kenmei", mcKenmei)
        SetMember(link, "JobNo", 2)
        SetMember(link, "PhaseNo", 7)
        SetMember(link, "Hz", 50)
        SetMember(link, "Hz_chg", 0)
        SetMember(link, "Vent", 0.5)
        SetMember(link, "Location", 5)
        SetMember(link, "ZumenCnt", 2)
        SetMember(link, "ZumenID", 1)
        SetMember(link, "PlanGroupNoPre", 0)
        SetMember(link, "Floor_1", "1F")
        SetMember(link, "Floor_2", "2F")
        SetGlobal("basFanPlanning", "mintUploadStart", 0)
        Return strDb
    End Function

    ' The launcher beside the program (its Load changes to the program's folder, where LinkExe finds
    ' EFanPlan.exe): a script that notes the arguments it was started with in HOME. Removed by
    ' RemoveLauncher.
    Private Function FakeLauncher() As String
        Dim strExe As String = Path.Combine(Path.GetDirectoryName(mAsm.Location), "EFanPlan.exe")

        Assert.False(File.Exists(strExe))
        File.WriteAllText(strExe, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & Path.Combine(mstrHome, "args.txt") & """" & vbLf)
        Process.Start("chmod", "+x """ & strExe & """").WaitForExit()
        Return strExe
    End Function

    Private Shared Sub RemoveLauncher(ByVal strExe As String)
        File.Delete(strExe)
    End Sub

    Private Function WaitForArgs() As String
        Dim strFile As String = Path.Combine(mstrHome, "args.txt")
        Dim i As Integer

        For i = 1 To 50
            If File.Exists(strFile) AndAlso File.ReadAllText(strFile).Trim() <> "" Then Exit For
            Thread.Sleep(100)
        Next
        Return If(File.Exists(strFile), File.ReadAllText(strFile).Trim(), "(not started)")
    End Function

    ' Shows the main form and runs its first activation (the start path) with the driver answering
    ' the dialogs. Under a window manager the activation also comes by itself; the form's Tag makes
    ' it run once.
    Private Function StartMain(ByVal driver As DialogDriver) As Form
        Dim main As Form = DefaultForm("frmMain")

        driver.Start()
        main.Show()
        Application.DoEvents()
        EnsureActivated(main)
        Application.DoEvents()
        Return main
    End Function

    ' Disposes the default instances the test used (the next use makes new ones) and closes the
    ' databases, without the main form's closing path.
    Private Sub CloseAll()
        Dim forms As Object = MyForms()

        For Each fi As FieldInfo In forms.GetType().GetFields(mcFlags)
            If GetType(Form).IsAssignableFrom(fi.FieldType) AndAlso fi.GetValue(forms) IsNot Nothing Then
                DirectCast(fi.GetValue(forms), Form).Dispose()
                fi.SetValue(forms, Nothing)
            End If
        Next
        DirectCast(GetGlobal("basFanPlanning", "gcnDatabase"), IDbConnection).Close()
    End Sub

    Private Shared Function CallPageOut(ByVal main As Form) As Boolean
        Return CBool(main.GetType().GetMethod("ProcessPageOutSelect", mcFlags).Invoke(main, Nothing))
    End Function

    ' The first row of a room (by name) in the constant-ventilation grid.
    Private Shared Function RoomRow(ByVal flex As Object, ByVal strRoom As String) As Integer
        Dim i As Integer

        For i = 3 To flex.Rows.Count - 1
            If Trim(CStr(flex(i, 2))) = strRoom Then Return i
        Next
        Throw New InvalidOperationException("no row for " & strRoom)
    End Function

    ' What the screen shows of a row: area, height, volume, rate, required airflow, model, count,
    ' remarks, switch and its count. Numbers are compared as numbers (a zero count may show blank).
    Private Class RowValues
        Private ReadOnly mstrText As String

        Public Sub New(ByVal flex As Object, ByVal r As Integer)
            Dim lst As New List(Of String)

            For Each c As Integer In New Integer() {7, 8, 9, 11, 14, 24, 31}
                lst.Add(CDec(Val(CStr(flex(r, c)))).ToString("0.00"))
            Next
            For Each c As Integer In New Integer() {23, 43, 30}
                lst.Add(Trim(CStr(flex(r, c))))
            Next
            mstrText = String.Join("|", lst)
        End Sub

        Public Overrides Function ToString() As String
            Return mstrText
        End Function
    End Class

    Private Function Link(ByVal strName As String) As Object
        Return GetMember(GetGlobal("basFanPlanning", "L_W"), strName)
    End Function

    Private Shared Function Column(ByVal grid As Object, ByVal intCol As Integer) As List(Of String)
        Dim lst As New List(Of String)
        Dim i As Integer

        For i = 3 To grid.Rows.Count - 1
            lst.Add(Trim(CStr(grid(i, intCol))))
        Next
        Return lst
    End Function

    '===============================================================================
    '  Dialogs
    '===============================================================================

    ' Answers the modal dialogs as they open: each tick takes the topmost modal form once, runs its
    ' first activation when no window manager gave it one, notes its name (a message box as
    ' "MessageBox:" and its caption) and runs the next action queued for that name. Unexpected dialogs
    ' are cancelled.
    Private Class DialogDriver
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
            Else
                strName = "MessageBox:" & top.Text
            End If
            Seen.Add(strName)
            Dim act As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Cancel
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
    End Class

    Private Shared Sub EnsureActivated(ByVal f As Form)
        If CStr(f.Tag) = "Initialize" Then
            GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {EventArgs.Empty})
        End If
    End Sub

    Private Shared Sub ClickButton(ByVal f As Form, ByVal strName As String)
        DirectCast(Ctl(f, strName), Button).PerformClick()
    End Sub

    Private Shared Sub ClickTool(ByVal f As Form, ByVal strName As String)
        DirectCast(Ctl(f, "tlsMenu"), ToolStrip).Items(strName).PerformClick()
    End Sub

    Private Shared Function Ctl(ByVal f As Control, ByVal strName As String) As Control
        Return f.Controls.Find(strName, True)(0)
    End Function

    Private Shared Function Grid(ByVal f As Form, ByVal strName As String) As Object
        Return Ctl(f, strName)
    End Function

    Private Shared Sub InvokeHandler(ByVal f As Form, ByVal strName As String, ByVal sender As Object, ByVal e As EventArgs)
        f.GetType().GetMethod(strName, mcFlags).Invoke(f, New Object() {sender, e})
    End Sub

    ' Runs the body on its own STA thread, as the program's UI thread, then disposes the program's
    ' forms; a failure inside a dialog's action comes back here too.
    Private Sub RunUi(ByVal driver As DialogDriver, ByVal body As Action)
        Dim err As Exception = Nothing
        Dim th As New Thread(Sub()
                                 Try
                                     body()
                                 Catch ex As Exception
                                     err = ex
                                 Finally
                                     driver.Stop()
                                     CloseAll()
                                 End Try
                                 If err Is Nothing Then err = driver.Failure
                             End Sub)
        th.IsBackground = True
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        If Not th.Join(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("The program's dialogs did not finish.")
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(If(TypeOf err Is TargetInvocationException, err.InnerException, err)).Throw()
    End Sub

    '===============================================================================
    '  Reflection and databases
    '===============================================================================

    Private Shared Function MyForms() As Object
        Return mAsm.GetType("EFanPlanPh04.My.MyProject", True).GetProperty("Forms", mcFlags).GetValue(Nothing)
    End Function

    ' The program's default instance (My.Forms.<name>), as its modules use it.
    Private Shared Function DefaultForm(ByVal strName As String) As Form
        Dim forms As Object = MyForms()
        Return DirectCast(forms.GetType().GetProperty(strName, mcFlags).GetValue(forms), Form)
    End Function

    Private Shared Function GetGlobal(ByVal strModule As String, ByVal strName As String) As Object
        Return mAsm.GetType("EFanPlanPh04." & strModule, True).GetField(strName, mcFlags).GetValue(Nothing)
    End Function

    Private Shared Sub SetGlobal(ByVal strModule As String, ByVal strName As String, ByVal objValue As Object)
        Dim fi As FieldInfo = mAsm.GetType("EFanPlanPh04." & strModule, True).GetField(strName, mcFlags)
        fi.SetValue(Nothing, Convert.ChangeType(objValue, fi.FieldType))
    End Sub

    Private Shared Function GetMember(ByVal obj As Object, ByVal strName As String) As Object
        Return obj.GetType().GetField(strName, mcFlags).GetValue(obj)
    End Function

    Private Shared Sub SetMember(ByVal obj As Object, ByVal strName As String, ByVal objValue As Object)
        Dim fi As FieldInfo = obj.GetType().GetField(strName, mcFlags)
        fi.SetValue(obj, Convert.ChangeType(objValue, fi.FieldType))
    End Sub

    ' Mdata beside this test assembly (its own folder, not the shadow copy it runs from).
    Private Shared Function MdataFolder() As String
        Return Path.Combine(Path.GetDirectoryName(New Uri(GetType(SaveTests).Assembly.CodeBase).LocalPath), "Mdata")
    End Function

    Private Shared Sub Execute(ByVal strDb As String, ByVal strSql As String)
        Using cn As New SqliteConnection("Data Source=" & strDb)
            cn.Open()
            Using cmd As New SqliteCommand(strSql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' The rows of a query, columns joined by "|", rows by ";".
    Private Shared Function ReadRows(ByVal strDb As String, ByVal strSql As String) As String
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
End Class
