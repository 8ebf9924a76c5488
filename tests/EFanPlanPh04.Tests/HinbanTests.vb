Option Strict Off
Option Explicit On

Imports System.Reflection

' Job P5 of EFanPlanPh04 (model change for a row: frmHinban), run as the user does: the main screen on
' the sample house, 品番変更 on a room row or a double-click in the local-ventilation grid, then the
' buttons and lists of frmHinban, the modal dialogs answered from a timer (Ph04TestSupport). Then the
' rule of its discontinued filter. Modules and controls are Friend, so they are reached by reflection.
' Bodies, hoods, switches and production ends: the setdata rows of data/Mdata/MstHinE.sql.
<Collection("Ph04 program state")>
Public Class HinbanTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        DeleteTempFolders()
    End Sub

    '-------------------------------------------------------------------------------
    '  P5: 洗面所 (ZC-10A): another body in black, two units, another hood and switch, 適用; then ｷｬﾝｾﾙ leaves
    '  the row; then a double-click in the 局所 grid changes the units of its row
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P5_ModelChange_BodyUnitsHoodSwitch_ApplyCancelAndDoubleClick()
        Dim driver As New DialogDriver()
        Dim lstHood As New List(Of String)
        Dim lstRow As New List(Of String)
        Dim strAfterCancel As String = ""
        Dim strOther As String = ""
        Dim blnSwNone As Boolean = True

        NewProject("P5HINBAN")
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim flex As Object = Grid(main, "flexSelect")
                          Dim intRow As Integer = RowOf(flex, "洗面所")

                          Assert.Equal("ZC-10A", Trim(CStr(flex(intRow, 23))))
                          flex.Row = intRow
                          driver.Add("frmHinban", Sub(f)
                                                      ' 本体品番変更: the bodies of the kind, ZC-10B chosen.
                                                      ClickButton(f, "cmdHontai_0")
                                                      Choose(f, "ZC-10B")
                                                      blnSwNone = DirectCast(Ctl(f, "chkSw"), CheckBox).Checked
                                                      ' 本体色変更: the colours of its CRType, black chosen (part number with its suffix).
                                                      ClickButton(f, "cmdColor")
                                                      Choose(f, "ﾌﾞﾗｯｸ")
                                                      DirectCast(Ctl(f, "NumDai"), NumericUpDown).Value = 2
                                                      ' ﾌｰﾄﾞ品番変更: the hoods that fit the conditions read from the current hood.
                                                      ClickButton(f, "cmdHontai_1")
                                                      lstHood.AddRange(Column(Grid(f, "flexKiki"), 2, 1))
                                                      Choose(f, "ZH-10PR-W")
                                                      ' ｽｲｯﾁ品番変更: the switch that the body change kept (スイッチなし unticked).
                                                      ClickButton(f, "cmdHontai_2")
                                                      Choose(f, "ZS-1C")
                                                      ClickButton(f, "cmdApply")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                          For Each intCol As Integer In New Integer() {23, 22, 24, 16, 26, 27, 30, 31}
                              lstRow.Add(Trim(CStr(flex(intRow, intCol))))
                          Next

                          ' ｷｬﾝｾﾙ after changing the units leaves the row as it was.
                          driver.Add("frmHinban", Sub(f)
                                                      DirectCast(Ctl(f, "NumDai"), NumericUpDown).Value = 3
                                                      ClickButton(f, "cmdCancel")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                          strAfterCancel = Trim(CStr(flex(intRow, 23))) & "|" & CStr(flex(intRow, 24)) & "|" & CStr(flex(intRow, 16))

                          ' 局所換気, double-click on the part number of the 2F トイレ row: the weak notch, two units.
                          DirectCast(Ctl(main, "optZyouji_1"), RadioButton).Checked = True
                          Dim other As Object = Grid(main, "flexOther")
                          Dim intOther As Integer = RowOf(other, "トイレ", 1)
                          other.Row = intOther
                          other.Col = 6
                          driver.Add("frmHinban", Sub(f)
                                                      Dim cand As Object = Grid(f, "flexHinban")
                                                      cand.Row = 2
                                                      InvokeHandler(f, "flexHinban_ClickEvent", cand)
                                                      DirectCast(Ctl(f, "NumDai"), NumericUpDown).Value = 2
                                                      ClickButton(f, "cmdApply")
                                                  End Sub)
                          GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(other, New Object() {EventArgs.Empty})
                          strOther = Trim(CStr(other(intOther, 6))) & "|" & CStr(other(intOther, 7)) & "|" & CStr(other(intOther, 10)) & "|" & CStr(other(intOther, 14))
                          DirectCast(Ctl(main, "optZyouji_0"), RadioButton).Checked = True
                      End Sub)

        Assert.Equal(New String() {"frmHinban", "frmHinban", "frmHinban"}, driver.Seen.ToArray())
        Assert.Equal(New String() {"ZH-10PR", "ZH-10PR-W"}, lstHood.ToArray())
        Assert.False(blnSwNone)
        ' Body in its colour, its name, units, airflow (2 x 60 m3/h on the constant notch), hood and its count,
        ' switch and its count.
        Assert.Equal(New String() {"ZC-10B-K", Hinmei("ZC-10B-K"), "2", "120.00", "ZH-10PR-W", "2", "ZS-1C", "2"}, lstRow.ToArray())
        Assert.Equal("ZC-10B-K|2|120.00", strAfterCancel)
        Assert.Equal("ZW-10A|2|2|2", strOther)
    End Sub

    '-------------------------------------------------------------------------------
    '  The discontinued filter of the body list: 生産終了品を除外する hides ended models only,
    '  生産終了予定を除外する also those whose end is still to come (書斎, Q-hi: ZQ-12K ends in 2035)
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub DiscontinuedFilter_EndedAndEnding()
        Dim driver As New DialogDriver()
        Dim strKbn As String = ""
        Dim lstShown As New List(Of String)

        NewProject("P5SEISAN")
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim flex As Object = Grid(main, "flexSelect")

                          flex.Row = RowOf(flex, "書斎")
                          driver.Add("frmHinban", Sub(f)
                                                      Dim kiki As Object = Grid(f, "flexKiki")
                                                      Dim chk1 As CheckBox = DirectCast(Ctl(f, "chkSeisanFlg"), CheckBox)
                                                      Dim chk2 As CheckBox = DirectCast(Ctl(f, "chkSeisanFlg2"), CheckBox)

                                                      ClickButton(f, "cmdHontai_0")
                                                      strKbn = Trim(CStr(kiki(RowOfPart(kiki, "ZQ-12K"), 0)))
                                                      chk1.Checked = True
                                                      InvokeHandler(f, "chkSeisanFlg_Click", chk1)
                                                      lstShown.Add(CStr(kiki.Rows(RowOfPart(kiki, "ZQ-12K")).HeightDisplay > 0))
                                                      chk2.Checked = True
                                                      InvokeHandler(f, "chkSeisanFlg2_Click", chk2)
                                                      lstShown.Add(CStr(kiki.Rows(RowOfPart(kiki, "ZQ-12K")).HeightDisplay > 0))
                                                      lstShown.Add(CStr(kiki.Rows(RowOfPart(kiki, "ZQ-12S")).HeightDisplay > 0))
                                                      chk1.Checked = False
                                                      InvokeHandler(f, "chkSeisanFlg_Click", chk1)
                                                      chk2.Checked = False
                                                      InvokeHandler(f, "chkSeisanFlg2_Click", chk2)
                                                      ClickButton(f, "cmdSelect_1")
                                                      ClickButton(f, "cmdCancel")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                      End Sub)

        Assert.Equal("生産終了予定", strKbn)
        Assert.Equal(New String() {"True", "False", "True"}, lstShown.ToArray())
    End Sub

    '-------------------------------------------------------------------------------
    '  The discontinued filter keeps the part chosen in the body list: the chosen row, below the row of the
    '  notch list, stays chosen when 生産終了品を除外する is ticked, and 選択 takes that part (書斎, Q-hi)
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub DiscontinuedFilter_KeepsChosenPart()
        Dim driver As New DialogDriver()
        Dim strPart As String = ""
        Dim strRows As String = ""
        Dim strChosen As String = ""

        NewProject("P5SEIROW")
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim flex As Object = Grid(main, "flexSelect")

                          flex.Row = RowOf(flex, "書斎")
                          driver.Add("frmHinban", Sub(f)
                                                      Dim kiki As Object = Grid(f, "flexKiki")
                                                      Dim chk1 As CheckBox = DirectCast(Ctl(f, "chkSeisanFlg"), CheckBox)
                                                      Dim intRow As Integer

                                                      ClickButton(f, "cmdHontai_0")
                                                      ' The last part of the list that the filter leaves shown (no production end).
                                                      For intRow = kiki.Rows.Count - 1 To 1 Step -1
                                                          If Val(CStr(kiki(intRow, 11))) = 0 Then Exit For
                                                      Next
                                                      strPart = Trim(CStr(kiki(intRow, 2)))
                                                      kiki.Row = intRow
                                                      InvokeHandler(f, "flexKiki_ClickEvent", kiki)
                                                      chk1.Checked = True
                                                      InvokeHandler(f, "chkSeisanFlg_Click", chk1)
                                                      strRows = intRow & "|" & CStr(kiki.Row) & "|" & CStr(Grid(f, "flexHinban").Row)
                                                      ClickButton(f, "cmdSelect_0")
                                                      strChosen = Trim(Ctl(f, "lblHinbanPN").Text)
                                                      ClickButton(f, "cmdCancel")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                      End Sub)

        Assert.Equal(New String() {"frmHinban"}, driver.Seen.ToArray())
        Assert.Equal(strPart, strChosen)
        ' Chosen row | current row after the filter | row of the notch list (another row, or the test shows nothing).
        Dim strRow() As String = strRows.Split("|"c)
        Assert.NotEqual(strRow(0), strRow(2))
        Assert.Equal(strRow(0), strRow(1))
    End Sub

    '-------------------------------------------------------------------------------
    '  ダクト計算破棄 on a row whose duct was applied, then two units: the airflow labels double the
    '  model's own airflow that the discard put back, not the duct's (ZD-10A, single duct F0 5 m)
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub DuctDiscard_ThenUnits_ScalesModelAirflow()
        Dim driver As New DialogDriver()
        Dim lstOne As New List(Of String)
        Dim lstTwo As New List(Of String)
        Dim strDuctQ As String = ""

        ' Plan 23 (第三種 with duct fans), as in the duct tests.
        Execute(NewProject("P5DUCTD"), "UPDATE tblPlan SET PlanNo=23, PlanName='ｾﾝｻｰ24システム', PlanNameEdit='ｾﾝｻｰ24システム'")
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          SelectRow(main, "ZD-10A")
                          ' A single duct, applied to the row.
                          driver.Add("frmHinban", Sub(f)
                                                      driver.Add("frmHinPQDuct", Sub(d)
                                                                                     SelectDuct(d, "cboSyu", "F0")
                                                                                     Ctl(d, "txtInput_2").Text = "5"
                                                                                     Ctl(d, "txtInput_3").Text = "2"
                                                                                     PressNotch(d, 0)
                                                                                     ClickButton(d, "cmdApply")
                                                                                 End Sub)
                                                      ClickButton(f, "cmdDuctCalc")
                                                      ClickButton(f, "cmdApply")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))

                          ' Opened again on the duct row: discard the duct, then two units.
                          driver.Add("frmHinban", Sub(f)
                                                      strDuctQ = Ctl(f, "lblQOut").Text & "|" & Ctl(f, "lblQ").Text
                                                      ClickButton(f, "cmdDuctDel")
                                                      For Each strName As String In New String() {"lblQOut", "lblQ", "lblQIn"}
                                                          lstOne.Add(Ctl(f, strName).Text)
                                                      Next
                                                      DirectCast(Ctl(f, "NumDai"), NumericUpDown).Value = 2
                                                      For Each strName As String In New String() {"lblQOut", "lblQ", "lblQIn"}
                                                          lstTwo.Add(Ctl(f, strName).Text)
                                                      Next
                                                      ClickButton(f, "cmdCancel")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                      End Sub)

        Assert.Equal(New String() {"frmHinban", "frmHinPQDuct", "frmHinban"}, driver.Seen.ToArray())
        ' The discard shows the model's airflow again (another value than the duct's operating point).
        Assert.NotEqual(strDuctQ, lstOne(0) & "|" & lstOne(1))
        Assert.Equal(lstOne.ConvertAll(Function(x) Format(CSng(x) * 2, "0.00")).ToArray(), lstTwo.ToArray())
    End Sub

    ' Selects the part in frmHinban's list (as a click on its row does) and presses 選択.
    Private Shared Sub Choose(ByVal f As Form, ByVal strPart As String)
        Dim kiki As Object = Grid(f, "flexKiki")

        kiki.Row = RowOfPart(kiki, strPart)
        InvokeHandler(f, "flexKiki_ClickEvent", kiki)
        ClickButton(f, "cmdSelect_0")
    End Sub

    Private Shared Function RowOfPart(ByVal kiki As Object, ByVal strPart As String) As Integer
        For i As Integer = 1 To kiki.Rows.Count - 1
            If Trim(CStr(kiki(i, 2))) = strPart Then Return i
        Next
        Throw New Xunit.Sdk.XunitException(strPart & " is not in the list: " & String.Join(",", Column(kiki, 2, 1)))
    End Function

    ' Cells of one column (trimmed text) from the given row on.
    Private Shared Function Column(ByVal g As Object, ByVal intCol As Integer, ByVal intFrom As Integer) As List(Of String)
        Dim lst As New List(Of String)

        For i As Integer = intFrom To g.Rows.Count - 1
            lst.Add(Trim(CStr(g(i, intCol))))
        Next
        Return lst
    End Function
End Class
