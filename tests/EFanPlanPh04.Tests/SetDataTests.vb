Option Strict Off
Option Explicit On

Imports System.Reflection
Imports Mono.Data.Sqlite

' Tests of the part-number and master lookups of basSetData, on the masters built from the shipped SQL
' (data/Mdata/*.sql, built into Mdata/ beside this test assembly by data/Data.targets). The program's
' modules are Friend, so they are reached by reflection; the master database is opened the way the
' program opens it (gIni.strMstaFolder, OpenMstDB).
' Expected values come from the setdata rows of data/Mdata/MstHinE.sql and MstHinAutoPES.sql.

Friend Module SetDataProgram

    ''' <summary>
    ''' Resolves a program module by its name under the EFanPlanPh04 namespace; the True argument
    ''' makes an unknown name raise an error instead of returning Nothing, so a renamed module fails
    ''' the test at once.
    ''' </summary>
    Public Function ModuleType(ByVal strName As String) As Type
        Return mAsm.GetType("EFanPlanPh04." & strName, True)
    End Function

    ' Calls a member of a module of the program; ByRef arguments come back in args.
    Public Function CallIn(ByVal strModule As String, ByVal strName As String, ByVal ParamArray args() As Object) As Object
        ' InvokeMember with no target object reaches the module's shared members; the args array
        ' is handed over as it is, so values that a ByRef parameter sets are written back into it,
        ' as ProductionStatus reads from args(1).
        Return ModuleType(strModule).InvokeMember(strName, BindingFlags.InvokeMethod Or mcFlags, Nothing, Nothing, args)
    End Function

    Public Function CallSet(ByVal strName As String, ByVal ParamArray args() As Object) As Object
        ' Same call as CallIn, fixed to basSetData, the module every lookup below lives in.
        Return ModuleType("basSetData").InvokeMember(strName, BindingFlags.InvokeMethod Or mcFlags, Nothing, Nothing, args)
    End Function

    ''' <summary>
    ''' The price lookups read these two module fields, so a test sets them directly instead of
    ''' going through a project; e.g. SetRevision(1, 2) makes GetTanka("ZC-10A") give 18000 instead
    ''' of the 19400 of (0, 2).
    ''' </summary>
    Public Sub SetRevision(ByVal intIni As Short, ByVal intId As Short)
        SetGlobal("basSetData", "gintRevision_Ini", intIni)
        SetGlobal("basSetData", "gintRevision_id", intId)
    End Sub

    ' A work copy of the project template in a temporary folder, with the given tblMituSitei row
    ' (none when intId < 0), opened as the program's project database.
    Public Function OpenProject(ByVal intIni As Short, ByVal intId As Short) As String
        ' A new GUID-named folder per call keeps each test's copy apart; the folder, not the file,
        ' is returned so that CloseProject can remove everything.
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "setdata-" & Guid.NewGuid().ToString("N"))
        Dim strFile As String = Path.Combine(strDir, "EFanPlan.mdb")
        Directory.CreateDirectory(strDir)
        File.Copy(Path.Combine(MdataFolder(), "EFanPlanOriginal.mdb"), strFile)
        ' With intId below zero no row is written, which is the case SetReadRevision treats as a
        ' project without a price setting.
        If intId >= 0 Then
            Using cn As New SqliteConnection("Data Source=" & strFile)
                cn.Open()
                ' PlanGroupNo is fixed at 1, the plan group the expected master values belong to.
                Using cmd As New SqliteCommand("INSERT INTO tblMituSitei (Revision_Ini, Revision_id, PlanGroupNo) VALUES (@ini, @id, 1)", cn)
                    cmd.Parameters.AddWithValue("@ini", intIni)
                    cmd.Parameters.AddWithValue("@id", intId)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End If
        ' The connection is late bound (Option Strict Off), so State, Close, ConnectionString and
        ' Open resolve at run time on whatever object the program holds in gcnDatabase.
        Dim cnProject As Object = GetGlobal("basFanPlanning", "gcnDatabase")
        ' Closed first so that the new connection string takes effect on a fresh Open rather than
        ' leaving the program on its previous database.
        If cnProject.State = ConnectionState.Open Then cnProject.Close()
        cnProject.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFile
        cnProject.Open()
        Return strDir
    End Function

    ''' <summary>
    ''' Runs in each test's Finally after OpenProject, so the next test does not find the program's
    ''' connection open on a deleted file.
    ''' </summary>
    Public Sub CloseProject(ByVal strDir As String)
        Dim cnProject As Object = GetGlobal("basFanPlanning", "gcnDatabase")
        If cnProject.State = ConnectionState.Open Then cnProject.Close()
        ' A folder that cannot be removed, e.g. a file still held, is left behind rather than
        ' failing a test whose asserts already passed.
        Try
            Directory.Delete(strDir, True)
        Catch
        End Try
    End Sub

End Module

' The lookups change the program's module state, so these classes never run in parallel.
<CollectionDefinition("Ph04 program state", DisableParallelization:=True)>
Public Class Ph04ProgramStateCollection
End Class

<Collection("Ph04 program state")>
Public Class SetDataPartNumberTests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so the masters are opened again before each one.
    ''' </summary>
    Public Sub New()
        OpenMasters()
    End Sub

    <Fact>
    Public Sub EmptyAndNoEquipmentGiveEmpty()
        ' Empty, blank and "#" inputs, trimmed or not, all count as no part, since "#" marks a row
        ' without equipment.
        For Each strPN As String In New String() {"", "   ", "#", " # "}
            Assert.Equal("", CallSet("GetMainPN", strPN))
            Assert.Equal("", CallSet("GetMainPN_D", strPN))
            Assert.Equal("", CallSet("Get_addPN", strPN))
            Assert.Equal("", CallSet("GetHinban_P", strPN))
        Next
    End Sub

    <Fact>
    Public Sub MainPartOfBodyAndOfBodyWithLouver()
        ' Surrounding blanks are trimmed; ZN-10A-LW splits into the body ZN-10A and the louver
        ' suffix, which Get_addPN returns with its hyphen as "-LW".
        Assert.Equal("ZC-10A", CallSet("GetMainPN", " ZC-10A "))
        Assert.Equal("ZN-10A", CallSet("GetMainPN", "ZN-10A-LW"))
        Assert.Equal("-LW", CallSet("Get_addPN", "ZN-10A-LW"))
        Assert.Equal("", CallSet("Get_addPN", "ZN-10A"))
        ' GetMainPN_D also strips the LK variant; a part without a suffix comes back unchanged.
        Assert.Equal("ZN-10A", CallSet("GetMainPN_D", "ZN-10A-LK"))
        Assert.Equal("ZD-10A", CallSet("GetMainPN_D", "ZD-10A"))
    End Sub

    <Fact>
    Public Sub UnknownPartStaysAsWritten()
        ' A part absent from the master is returned trimmed rather than blanked, and its suffix is
        ' empty.
        Assert.Equal("XX-0000", CallSet("GetMainPN", "XX-0000 "))
        Assert.Equal("", CallSet("Get_addPN", "XX-0000"))
        Assert.Equal("XX-0000", CallSet("GetMainPN_D", "XX-0000"))
        Assert.Equal("XX-0000", CallSet("GetHinban_P", " XX-0000"))
        Assert.Equal("ZH-10PK", CallSet("GetHinban_P", "ZH-10PK "))
    End Sub

End Class

<Collection("Ph04 program state")>
Public Class SetDataEquipmentTests

    Public Sub New()
        OpenMasters()
    End Sub

    <Fact>
    Public Sub EquipmentFlagOfBodiesAndHoods()
        ' Known parts give their master flag; empty, "#" and unknown parts all give 0 rather than
        ' an error.
        Assert.Equal(30401, CallSet("GetKikiFlg_N", "ZC-10A"))
        Assert.Equal(120201, CallSet("GetKikiFlg_N", "ZN-10A-LW"))
        Assert.Equal(141002, CallSet("GetKikiFlg_N", "ZH-10PK"))
        Assert.Equal(0, CallSet("GetKikiFlg_N", ""))
        Assert.Equal(0, CallSet("GetKikiFlg_N", "#"))
        Assert.Equal(0, CallSet("GetKikiFlg_N", "XX-0000"))
    End Sub

    <Fact>
    Public Sub TypeAndShapeOfEquipmentFlag()
        ' Both take the flag, not the part: an unknown flag such as 999999 gives type 0, and a
        ' flag without a shape number (30102) or 0 gives "".
        Assert.Equal(CShort(22), CallSet("GetKikiType", 30401))
        Assert.Equal(CShort(6), CallSet("GetKikiType", 110101))
        Assert.Equal(CShort(13), CallSet("GetKikiType", 100201))
        Assert.Equal(CShort(0), CallSet("GetKikiType", 999999))
        Assert.Equal("K3", CallSet("GetKikiShapeNo", 30401))
        Assert.Equal("S3", CallSet("GetKikiShapeNo", 100201))
        Assert.Equal("", CallSet("GetKikiShapeNo", 30102))
        Assert.Equal("", CallSet("GetKikiShapeNo", 0))
    End Sub

    <Fact>
    Public Sub StandardLouverOfNaturalInlet()
        ' The standard louver is found for the natural inlet with or without its LK suffix; other
        ' equipment and "#" have none.
        Assert.Equal("ZL-10W", CallSet("getLVHinban_INI", "ZN-10A-LK"))
        Assert.Equal("ZL-10W", CallSet("getLVHinban_INI", "ZN-10A"))
        Assert.Equal("", CallSet("getLVHinban_INI", "ZC-10A"))
        Assert.Equal("", CallSet("getLVHinban_INI", "#"))
    End Sub

    <Fact>
    Public Sub EffectRatioOfTwoStageDuctUnit()
        ' Compared to three decimals; the second argument picks the stage, 0.85 for stage 0 and
        ' 0.9 for stage 1 of ZK-15A, 1.0 for a single unit, 0.0 for no part.
        Assert.Equal(0.85, CDbl(CallSet("GetEffect", "ZK-15A", CShort(0))), 3)
        Assert.Equal(0.9, CDbl(CallSet("GetEffect", "ZK-15A", CShort(1))), 3)
        Assert.Equal(1.0, CDbl(CallSet("GetEffect", "ZC-10A", CShort(0))), 3)
        Assert.Equal(0.0, CDbl(CallSet("GetEffect", "", CShort(0))), 3)
    End Sub

    <Fact>
    Public Sub RangeHoodAirflowIsTheWeakNotchOfTheFrequency()
        ' The link record's Hz decides which airflow is read: 200 at the frequency the tests start
        ' with, 210 after setting 60.
        Dim link As Object = GetGlobal("basFanPlanning", "L_W")
        Assert.Equal(200.0, CDbl(CallSet("GetQ9", "ZR-60A")), 1)
        SetMember(link, "Hz", 60)
        Assert.Equal(210.0, CDbl(CallSet("GetQ9", "ZR-60A")), 1)
        ' Put back to 50 so that the tests that follow in this collection see the frequency the
        ' first assert found.
        SetMember(link, "Hz", 50)
        Assert.Equal(0.0, CDbl(CallSet("GetQ9", "ZN-10A")), 1)
        Assert.Equal(0.0, CDbl(CallSet("GetQ9", "#")), 1)
    End Sub

End Class

<Collection("Ph04 program state")>
Public Class SetDataNameTests

    Public Sub New()
        OpenMasters()
    End Sub

    <Fact>
    Public Sub NamesFromThePartMaster()
        Assert.Equal("スイッチ 入切", CallSet("SetHinmei", "ZS-1"))
        Assert.Equal("", CallSet("SetHinmei", "#"))
        Assert.Equal("", CallSet("SetHinmei", "XX-0000"))
    End Sub

    <Fact>
    Public Sub RelatedItemOfHood()
        ' Only the SRF hood has a related item; the SR hood and an empty part give "".
        Assert.Equal("ZA-NK10", CallSet("GetHood_OEM", "ZH-10SRF"))
        Assert.Equal("", CallSet("GetHood_OEM", "ZH-10SR"))
        Assert.Equal("", CallSet("GetHood_OEM", ""))
    End Sub

    <Fact>
    Public Sub PartsLeftOutOfTheEstimate()
        ' 1 marks a part left out of the estimate; "#" counts as included.
        Assert.Equal(CShort(1), CallSet("GetNoEstimate", "ZL-10K"))
        Assert.Equal(CShort(0), CallSet("GetNoEstimate", "ZL-10W"))
        Assert.Equal(CShort(0), CallSet("GetNoEstimate", "#"))
    End Sub

    <Fact>
    Public Sub ProductionStatus()
        ' The array is passed as the ParamArray itself, so after each call args(1) holds the
        ' status code: 1 for ended, 2 for to be ended, 0 otherwise; the 5 put in beforehand is
        ' overwritten in every case, an empty part included.
        Dim args() As Object = {"ZQ-24K", CShort(5)}
        Assert.Equal("生産終了", CallSet("getSeisanKbn", args))
        Assert.Equal(CShort(1), args(1))
        args = New Object() {"ZQ-12K", CShort(5)}
        Assert.Equal("生産終了予定", CallSet("getSeisanKbn", args))
        Assert.Equal(CShort(2), args(1))
        args = New Object() {"ZC-10A", CShort(5)}
        Assert.Equal("", CallSet("getSeisanKbn", args))
        Assert.Equal(CShort(0), args(1))
        args = New Object() {"", CShort(5)}
        Assert.Equal("", CallSet("getSeisanKbn", args))
        Assert.Equal(CShort(0), args(1))
    End Sub

    <Fact>
    Public Sub DuctCodeFromDuctName()
        Assert.Equal("F0", CallSet("GetDuctCodeNon", "アルミフレキシブルダクト"))
        Assert.Equal("S0", CallSet("GetDuctCodeNon", "塩ビ管"))
        Assert.Equal("", CallSet("GetDuctCodeNon", ""))
        Assert.Equal("", CallSet("GetDuctCodeNon", "XX"))
    End Sub

    <Fact>
    Public Sub HiddenPartsOfThePlanGroup()
        Dim ini As Object = GetGlobal("basFanPlanning", "gIni")
        ' In plan group 1, ZQ-24K is hidden (1), while other parts, hoods and "#" are not.
        Assert.Equal(CShort(1), CallSet("getMescNew", "ZQ-24K", CShort(1)))
        Assert.Equal(CShort(0), CallSet("getMescNew", "ZQ-10A", CShort(1)))
        Assert.Equal(CShort(0), CallSet("getMescNew", "ZH-10PK", CShort(1)))
        Assert.Equal(CShort(0), CallSet("getMescNew", "#", CShort(1)))
        ' Eco mode for another customer lists every part.
        SetMember(ini, "intEcoMode", 1)
        ' gIni is shared by every test, so the eco mode is reset in Finally even when the assert
        ' fails.
        Try
            Assert.Equal(CShort(0), CallSet("getMescNew", "ZQ-24K", CShort(2)))
        Finally
            SetMember(ini, "intEcoMode", 0)
        End Try
    End Sub

    <Fact>
    Public Sub PictureOfPartOrOfItsMainPart()
        ' The old folder is kept for the Finally; the temp folder holds a single bitmap, so any
        ' other part finds no picture.
        Dim ini As Object = GetGlobal("basFanPlanning", "gIni")
        Dim strOld As String = CStr(GetMember(ini, "strPictFolder"))
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "setdata-pic-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        Try
            File.WriteAllBytes(Path.Combine(strDir, "ZN-10A.bmp"), New Byte() {0})
            SetMember(ini, "strPictFolder", strDir)
            ' ZN-10A-LW has no file of its own and falls back to the picture of its main part,
            ' ZN-10A.
            Assert.EndsWith("ZN-10A.bmp", CStr(CallSet("SetPicFile", "ZN-10A-LW")))
            Assert.Equal("", CallSet("SetPicFile", "ZC-10A"))
            Assert.Equal("", CallSet("SetPicFile", "#"))
        Finally
            SetMember(ini, "strPictFolder", strOld)
            Directory.Delete(strDir, True)
        End Try
    End Sub

End Class

<Collection("Ph04 program state")>
Public Class SetDataPriceTests

    Public Sub New()
        OpenMasters()
    End Sub

    <Fact>
    Public Sub PriceOfTheRevisionOrBeforeIt()
        ' Revision (0, 2) is the current list; ZD-15A is priced only in it.
        SetRevision(0, 2)
        Assert.Equal(19400, CallSet("GetTanka", "ZC-10A"))
        ' A part missing from a price list costs nothing.
        Assert.Equal(0, CallSet("GetTanka", "ZQ-24K"))
        Assert.Equal(56200, CallSet("GetTanka", "ZD-15A"))
        ' Ini 1 with id 2 reads the list before revision 2: ZC-10A gives the same 18000 as
        ' revision (0, 1), ZQ-24K gets 23000 and ZD-15A drops to 0.
        SetRevision(1, 2)
        Assert.Equal(18000, CallSet("GetTanka", "ZC-10A"))
        Assert.Equal(23000, CallSet("GetTanka", "ZQ-24K"))
        Assert.Equal(0, CallSet("GetTanka", "ZD-15A"))
        SetRevision(0, 1)
        Assert.Equal(18000, CallSet("GetTanka", "ZC-10A"))
    End Sub

    <Fact>
    Public Sub EmptyUnknownAndNoEquipmentCostNothing()
        SetRevision(0, 2)
        Assert.Equal(0, CallSet("GetTanka", ""))
        Assert.Equal(0, CallSet("GetTanka", "#"))
        Assert.Equal(0, CallSet("GetTanka", "XX-0000"))
    End Sub

    <Fact>
    Public Sub ProjectWithoutSettingTakesThePlanGroupsCurrentPrices()
        ' Without a tblMituSitei row, SetReadRevision falls back to the plan group's current
        ' revision 2 with Ini 0, sets gintTanka3_NG to 1, and prices follow revision 2 (19400).
        Dim strDir As String = OpenProject(0, -1)
        Try
            CallSet("SetReadRevision", CShort(0))
            Assert.Equal(CShort(0), GetGlobal("basSetData", "gintRevision_Ini"))
            Assert.Equal(CShort(2), GetGlobal("basSetData", "gintRevision_id"))
            Assert.Equal(CShort(1), GetGlobal("basSetData", "gintTanka3_NG"))
            Assert.Equal(19400, CallSet("GetTanka", "ZC-10A"))
        Finally
            CloseProject(strDir)
        End Try
    End Sub

    <Fact>
    Public Sub ProjectSetToPricesBeforeTheRevision()
        ' With the row (1, 2) the project's own setting is taken, gintTanka3_NG stays 0, and
        ' ZC-10A costs the earlier 18000.
        Dim strDir As String = OpenProject(1, 2)
        Try
            CallSet("SetReadRevision", CShort(0))
            Assert.Equal(CShort(1), GetGlobal("basSetData", "gintRevision_Ini"))
            Assert.Equal(CShort(2), GetGlobal("basSetData", "gintRevision_id"))
            Assert.Equal(CShort(0), GetGlobal("basSetData", "gintTanka3_NG"))
            Assert.Equal(18000, CallSet("GetTanka", "ZC-10A"))
        Finally
            CloseProject(strDir)
        End Try
    End Sub

End Class
