Option Strict Off
Option Explicit On

Imports System.Reflection

' Job P6 of EFanPlanPh04 (ducts: frmHinPQDuct single duct, frmHinPipeDuct pipe duct, frmHinPQDuctMulti
' several rooms, the PQ graph, discard; Q-hi parts frmQhiDuct; duct kind frmDuctSyu; duct extension
' frmDuctExtension), run as the user does: the main screen on the sample house, 品番変更 on a room row,
' then the duct buttons of frmHinban, the modal dialogs answered from a timer (Ph04TestSupport). Then
' the rules of the pressure formula of basPqPrint. Modules and controls are Friend, so they are reached
' by reflection.
' Bodies and curves: the setdata and "duct master rows" of data/Mdata/MstHinE.sql.
<Collection("Ph04 program state")>
Public Class DuctTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new DuctTests for each test and disposes it afterwards, so the work copies
    ''' that NewProject made for that test are removed once the test ends, whether it passed or
    ''' failed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        DeleteTempFolders()
    End Sub

    '-------------------------------------------------------------------------------
    '  P6: single duct (ZD-10A): calculation with the PQ graph, apply, tblDuctPipe; then discard
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P6_SingleDuct_CalculateApplyAndDiscard()
        ' The work copy is kept in strDb because the final asserts read tblDuctPipe after RunUi
        ' has returned and the forms are gone.
        Dim strDb As String = NewProject("P6SINGLE")
        ' The driver pairs a form name with the code that answers it. Seen records the names of
        ' the forms that opened, in order, and the asserts compare it with the expected sequence,
        ' so an extra message box or a dialog that never opened fails the test.
        Dim driver As New DialogDriver()
        ' These locals are filled inside the dialog handler while frmHinPQDuct is still open. They
        ' live outside the lambdas so that later asserts can use them after the dialog has closed.
        Dim sngQ As Single
        Dim sngP As Single
        Dim blnGraph As Boolean
        Dim strTotal As String = ""
        Dim sngRowQ As Single

        ' Everything that touches forms runs inside RunUi. Each modal dialog blocks the code that
        ' opened it, so its answer must already be registered with the driver before the click
        ' that shows it.
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          ' SelectRow returns the index of the room row that holds ZD-10A. That
                          ' index is used later to read columns 42 and 16 of flexSelect.
                          Dim intRow As Integer = SelectRow(main, "ZD-10A")

                          ' The frmHinPQDuct handler is registered inside the frmHinban handler
                          ' because the duct dialog only opens from cmdDuctCalc of frmHinban. It
                          ' is added just before that click.
                          driver.Add("frmHinban", Sub(f)
                                                      driver.Add("frmHinPQDuct", Sub(d)
                                                                                     ' Code F0 is chosen from cboSyu. Box 2 is the duct
                                                                                     ' length and box 3 the count, and they reappear as
                                                                                     ' Dlen 5 and Dpos 2 in the tblDuctPipe row checked
                                                                                     ' below.
                                                                                     SelectDuct(d, "cboSyu", "F0")
                                                                                     Ctl(d, "txtInput_2").Text = "5"
                                                                                     Ctl(d, "txtInput_3").Text = "2"
                                                                                     ' Notch 0 is pressed before the result labels are
                                                                                     ' read. Without a notch the dialog shows no result
                                                                                     ' (see P6_SingleDuct_SavedWithoutNotch), and the
                                                                                     ' saved LH of 0 is this notch.
                                                                                     PressNotch(d, 0)
                                                                                     sngQ = CSng(Ctl(d, "lblQ1").Text)
                                                                                     sngP = CSng(Ctl(d, "lblP1").Text)
                                                                                     blnGraph = DirectCast(Ctl(d, "picPQ"), PictureBox).Image IsNot Nothing
                                                                                     ' Cell (15, 2) of flexDuctCalc holds the total
                                                                                     ' pressure as text. It is compared with lblP1
                                                                                     ' formatted to two decimals, so the grid and the
                                                                                     ' operating point must agree.
                                                                                     strTotal = CStr(Grid(d, "flexDuctCalc")(15, 2))
                                                                                     ClickButton(d, "cmdApply")
                                                                                 End Sub)
                                                      ' cmdDuctCalc shows frmHinPQDuct modally, so the
                                                      ' handler above runs before the next line. lblDuct
                                                      ' must be visible once a duct has been applied.
                                                      ClickButton(f, "cmdDuctCalc")
                                                      Assert.True(Ctl(f, "lblDuct").Visible)
                                                      ClickButton(f, "cmdApply")
                                                  End Sub)
                          ' cmdHinban_Click is a non-public handler, so it is called by reflection
                          ' with the button as sender. This is the same path as a click on 品番変更
                          ' for the first row button.
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                          ' Exactly these two forms opened, so the calculation raised no message
                          ' box.
                          Assert.Equal(New String() {"frmHinban", "frmHinPQDuct"}, driver.Seen.ToArray())
                          ' After a duct is applied, column 42 of the row holds "1".
                          Assert.Equal("1", CStr(Grid(main, "flexSelect")(intRow, 42)))
                          ' The room row takes the airflow of the operating point (one unit).
                          sngRowQ = CSng(Grid(main, "flexSelect")(intRow, 16))

                          ' The operating point lies on the fan curve (free airflow 230 m3/h) below its
                          ' maximum, where the duct pressure equals the fan pressure.
                          Assert.InRange(sngQ, 1.0F, 229.0F)
                          Assert.InRange(sngP, 1.0F, 189.0F)
                          Assert.True(blnGraph)
                          ' Format gives the same two-decimal text as the grid cell. With a lblP1
                          ' of 12.3, for example, both sides read "12.30".
                          Assert.Equal(Format(sngP, "0.00"), strTotal)
                          ' ReadRows joins the columns with "|". printf('%.2f', Q0) is SQLite and
                          ' rounds the stored airflow to two places, so it matches the dialog
                          ' value formatted the same way.
                          Assert.Equal("ZD-10A|F0|5|2|0|" & Format(sngQ, "0.00"),
                                       ReadRows(strDb, "select Hinban, DuctCode, Dlen, Dpos, LH, printf('%.2f', Q0) from tblDuctPipe"))

                          ' ダクト計算破棄, then 適用: the duct row is removed.
                          driver.Seen.Clear()
                          ' On the second opening cmdDuctDel must be visible because a duct row
                          ' exists. 削除 followed by 適用 commits the removal.
                          driver.Add("frmHinban", Sub(f)
                                                      Assert.True(Ctl(f, "cmdDuctDel").Visible)
                                                      ClickButton(f, "cmdDuctDel")
                                                      ClickButton(f, "cmdApply")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                          ' Seen was cleared before this pass, so only frmHinban may appear here.
                          ' Discarding the duct does not open the duct dialog.
                          Assert.Equal(New String() {"frmHinban"}, driver.Seen.ToArray())
                      End Sub)

        ' Exact equality holds: with one unit, the row airflow is the operating point itself, with
        ' no scaling.
        Assert.Equal(sngQ, sngRowQ)
        ' The discard removed the only duct row.
        Assert.Equal("0", ReadRows(strDb, "select count(*) from tblDuctPipe"))
    End Sub

    '-------------------------------------------------------------------------------
    '  P6: the first duct kind is the direct λ/ζ entry (code 999); a spiral duct keeps its name and
    '  is offered again when the dialog is opened on the saved duct
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P6_SingleDuct_SpiralReopened()
        ' A separate work copy per test keeps the tblDuctPipe contents of one test out of another.
        Dim strDb As String = NewProject("P6SPIRAL")
        Dim driver As New DialogDriver()
        Dim lstFirst As New List(Of String)
        Dim strSpiral As String = ""
        Dim strReopened As String = ""

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          SelectRow(main, "ZD-10A")

                          driver.Add("frmHinban", Sub(f)
                                                      driver.Add("frmHinPQDuct", Sub(d)
                                                                                     Dim cbo As ComboBox = DirectCast(Ctl(d, "cboSyu"), ComboBox)
                                                                                     ' The first entries of the code list lstSyurui and
                                                                                     ' of the name combo cboSyu are read before any
                                                                                     ' selection. They are expected to be code 999 and
                                                                                     ' its direct-entry name.
                                                                                     lstFirst.Add(CStr(DirectCast(Ctl(d, "lstSyurui"), ListBox).Items(0)))
                                                                                     lstFirst.Add(CStr(cbo.Items(0)))
                                                                                     SelectDuct(d, "cboSyu", "D0")
                                                                                     ' The combo text after selecting D0 is the spiral
                                                                                     ' duct name. The reopened dialog must show this same
                                                                                     ' name.
                                                                                     strSpiral = cbo.Text
                                                                                     Ctl(d, "txtInput_2").Text = "3"
                                                                                     Ctl(d, "txtInput_3").Text = "1"
                                                                                     PressNotch(d, 0)
                                                                                     ClickButton(d, "cmdApply")
                                                                                 End Sub)
                                                      ClickButton(f, "cmdDuctCalc")
                                                      ClickButton(f, "cmdApply")
                                                  End Sub)
                          ' First pass: the spiral duct is calculated and saved, then both dialogs
                          ' close with 適用.
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))

                          ' Second pass: these handlers are registered only after the first
                          ' InvokeHandler has returned, so they answer the reopened dialogs and
                          ' not the first ones.
                          driver.Add("frmHinban", Sub(f)
                                                      driver.Add("frmHinPQDuct", Sub(d)
                                                                                     ' On reopening, the kind and the length come back
                                                                                     ' from the saved row, so "スパイラルダクト|3" shows that
                                                                                     ' both D0 and Dlen were stored and read back.
                                                                                     strReopened = Ctl(d, "cboSyu").Text & "|" & Ctl(d, "txtInput_2").Text
                                                                                     ' Cancel on both dialogs leaves the saved row
                                                                                     ' untouched, so the table still holds D0 at the end.
                                                                                     ClickButton(d, "cmdCancel")
                                                                                 End Sub)
                                                      ClickButton(f, "cmdDuctCalc")
                                                      ClickButton(f, "cmdCancel")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                      End Sub)

        ' Four forms open in order: two per pass, and no message box in between.
        Assert.Equal(New String() {"frmHinban", "frmHinPQDuct", "frmHinban", "frmHinPQDuct"}, driver.Seen.ToArray())
        Assert.Equal(New String() {"999", "その他(λ、ζ値を直接入力)"}, lstFirst.ToArray())
        Assert.Equal("スパイラルダクト", strSpiral)
        Assert.Equal("スパイラルダクト|3", strReopened)
        Assert.Equal("ZD-10A|D0", ReadRows(strDb, "select Hinban, DuctCode from tblDuctPipe"))
    End Sub

    '-------------------------------------------------------------------------------
    '  P6: a saved single duct without a notch (LH empty, as rows from before the notch was kept):
    '  no result and no apply until a notch is pressed; editing a box meanwhile is taken
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P6_SingleDuct_SavedWithoutNotch()
        Dim strDb As String = NewProject("P6NOLH")
        Dim driver As New DialogDriver()
        ' This starts True so that, if the handler never ran, Assert.False would still fail
        ' instead of passing on a default False.
        Dim blnApplyOnOpen As Boolean = True
        Dim blnApplyAfterNotch As Boolean

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          SelectRow(main, "ZD-10A")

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
                          ' LH is cleared between the two passes. The second opening then sees a
                          ' saved duct without a notch, as older rows have.
                          Execute(strDb, "update tblDuctPipe set LH = NULL")

                          driver.Add("frmHinban", Sub(f)
                                                      driver.Add("frmHinPQDuct", Sub(d)
                                                                                     ' Enabled is read before anything is typed: with no
                                                                                     ' notch, 適用 must start disabled.
                                                                                     blnApplyOnOpen = Ctl(d, "cmdApply").Enabled
                                                                                     ' A box is edited before any notch is pressed. The
                                                                                     ' test expects this edit to be accepted and not to
                                                                                     ' block the notch that follows.
                                                                                     Ctl(d, "txtInput_2").Text = "6"
                                                                                     PressNotch(d, 1)
                                                                                     ' After notch 1, 適用 is enabled again.
                                                                                     blnApplyAfterNotch = Ctl(d, "cmdApply").Enabled
                                                                                     ' Cancel keeps the NULL row as it is. Only the
                                                                                     ' dialog state is under test here.
                                                                                     ClickButton(d, "cmdCancel")
                                                                                 End Sub)
                                                      ClickButton(f, "cmdDuctCalc")
                                                      ClickButton(f, "cmdCancel")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                      End Sub)

        Assert.Equal(New String() {"frmHinban", "frmHinPQDuct", "frmHinban", "frmHinPQDuct"}, driver.Seen.ToArray())
        Assert.False(blnApplyOnOpen)
        Assert.True(blnApplyAfterNotch)
    End Sub

    '-------------------------------------------------------------------------------
    '  P1/P6: a saved single duct is recalculated at start after a change of frequency (Hz_chg),
    '  without the dialog and without a duct-kind message
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P6_SingleDuct_RecalculatedAfterFrequencyChange()
        Dim strDb As String = NewProject("P6HZ")
        Dim driver As New DialogDriver()
        ' L_W is the module-level [Link] holder of basFanPlanning. It is read once here and
        ' changed between the two starts with SetMember.
        Dim link As Object = GetGlobal("basFanPlanning", "L_W")
        Dim sngQ50 As Single
        Dim sngQ60 As Single

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim intRow As Integer = SelectRow(main, "ZD-10A")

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
                          ' Row airflow after the apply, on the first start. The second start must
                          ' give a larger value.
                          sngQ50 = CSng(Grid(main, "flexSelect")(intRow, 16))
                          ' UpdateRoomDataSen is not public, so it is reached by reflection. It
                          ' runs while the first main form is still open, before the second start
                          ' reads the project again.
                          main.GetType().GetMethod("UpdateRoomDataSen", mcFlags).Invoke(main, Nothing)
                      End Sub)
        Assert.Equal(New String() {"frmHinban", "frmHinPQDuct"}, driver.Seen.ToArray())

        ' The next start on 60 Hz: the row's airflow is the operating point on the 60 Hz curve.
        driver = New DialogDriver()
        ' Hz and Hz_chg are set before the second RunUi so that StartMain sees the changed
        ' frequency and recalculates at start.
        SetMember(link, "Hz", 60)
        SetMember(link, "Hz_chg", 1)
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          Dim intRow As Integer = SelectRow(main, "ZD-10A")
                          ' The duct mark in column 42 survives the recalculation.
                          Assert.Equal("1", CStr(Grid(main, "flexSelect")(intRow, 42)))
                          sngQ60 = CSng(Grid(main, "flexSelect")(intRow, 16))
                      End Sub)
        ' No form or message opened: the recalculation runs without frmHinban or the duct dialog.
        Assert.Empty(driver.Seen)
        ' Start-up resets Hz_chg to 0, so the next start does not recalculate again.
        Assert.Equal(CShort(0), CShort(link.GetType().GetField("Hz_chg", mcFlags).GetValue(link)))
        ' The 60 Hz airflow must exceed the 50 Hz value by at least 1 m3/h and stay at or below
        ' 241.
        Assert.InRange(sngQ60, sngQ50 + 1.0F, 241.0F)
        ' The saved duct is kept as it was.
        Assert.Equal("ZD-10A|F0|5|2", ReadRows(strDb, "select Hinban, DuctCode, Dlen, Dpos from tblDuctPipe"))
    End Sub

    '-------------------------------------------------------------------------------
    '  P6: pipe duct of equipment kind 4 (ZF-10A, eco mode): no PQ part, tblDuctPipe
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P6_PipeDuct_KindFour()
        Dim strDb As String = NewProject("P6PIPE")
        Dim driver As New DialogDriver()

        ' The eco mode flag on gIni is set before the start. This test depends on it for a kind 4
        ' model to open frmHinPipeDuct.
        SetMember(GetGlobal("basFanPlanning", "gIni"), "intEcoMode", 1)
        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          ' SetModel replaces the row's model with ZF-10A of equipment type 4.
                          ' frmHinban then opens on that model instead of ZD-10A.
                          SetModel(main, SelectRow(main, "ZD-10A"), "ZF-10A", 110105, 4)

                          driver.Add("frmHinban", Sub(f)
                                                      driver.Add("frmHinPipeDuct", Sub(d)
                                                                                       ' The pipe dialog must show the model of the row it
                                                                                       ' came from.
                                                                                       Assert.Equal("ZF-10A", Ctl(d, "lblHinban").Text)
                                                                                       SelectDuct(d, "cboSyu", "S0")
                                                                                       ' Length 3.5 and count 1 become Dlen and Dpos. No
                                                                                       ' notch is pressed because this dialog has no PQ
                                                                                       ' part.
                                                                                       Ctl(d, "txtDlen").Text = "3.5"
                                                                                       Ctl(d, "txtDpos").Text = "1"
                                                                                       ClickButton(d, "cmdApply")
                                                                                   End Sub)
                                                      ClickButton(f, "cmdDuctCalc")
                                                      Assert.True(Ctl(f, "lblDuct").Visible)
                                                      ClickButton(f, "cmdApply")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                          ' frmHinPipeDuct opened instead of frmHinPQDuct.
                          Assert.Equal(New String() {"frmHinban", "frmHinPipeDuct"}, driver.Seen.ToArray())
                      End Sub)

        ' λ and ζ of S0 at 100 mm come from tbl_duct.
        Assert.Equal("ZF-10A|4|S0|3.5|1|0.02|0.35",
                     ReadRows(strDb, "select Hinban, KikiFlg, DuctCode, Dlen, Dpos, Mas, P1 from tblDuctPipe"))
    End Sub

    '-------------------------------------------------------------------------------
    '  P6: several rooms (ZB-15M, two grilles): calculation, apply, tblDuctPipeMulti
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub P6_SeveralRooms_TwoGrilles()
        Dim strDb As String = NewProject("P6MULTI")
        Dim driver As New DialogDriver()
        Dim sngQ As Single
        Dim blnGraph As Boolean
        Dim strGrilles As String = ""

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          ' Model ZB-15M of equipment type 6 opens the several-rooms dialog.
                          SetModel(main, SelectRow(main, "ZD-10A"), "ZB-15M", 110202, 6)

                          driver.Add("frmHinban", Sub(f)
                                                      driver.Add("frmHinPQDuctMulti", Sub(d)
                                                                                          ' The grille combos are read before any edit, so
                                                                                          ' this checks their prefilled values.
                                                                                          strGrilles = Ctl(d, "cboGril_0").Text & "/" & Ctl(d, "cboGril_1").Text
                                                                                          Ctl(d, "txtRoom_0").Text = "主寝室"
                                                                                          Ctl(d, "txtRoom_1").Text = "子供室１"
                                                                                          ' Each branch k uses boxes 4k to 4k+3. Box 4k+2 is
                                                                                          ' the length and box 4k+3 the count, so boxes 2, 6
                                                                                          ' and 10 become Dlen_0 to Dlen_2, and box 11 becomes
                                                                                          ' Dpos_2.
                                                                                          SelectDuct(d, "cboSyu_0", "F0")
                                                                                          SelectDuct(d, "cboSyu_1", "F0")
                                                                                          SelectDuct(d, "cboSyu_2", "D0")
                                                                                          Ctl(d, "txtInput_2").Text = "2"
                                                                                          Ctl(d, "txtInput_6").Text = "3"
                                                                                          Ctl(d, "txtInput_10").Text = "4"
                                                                                          Ctl(d, "txtInput_11").Text = "1"
                                                                                          ' As for the single duct, a notch is pressed before
                                                                                          ' lblQ1 holds an operating point.
                                                                                          PressNotch(d, 0)
                                                                                          sngQ = CSng(Ctl(d, "lblQ1").Text)
                                                                                          blnGraph = DirectCast(Ctl(d, "picPQ"), PictureBox).Image IsNot Nothing
                                                                                          ClickButton(d, "cmdApply")
                                                                                      End Sub)
                                                      ClickButton(f, "cmdDuctCalc")
                                                      ClickButton(f, "cmdApply")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                          Assert.Equal(New String() {"frmHinban", "frmHinPQDuctMulti"}, driver.Seen.ToArray())
                      End Sub)

        Assert.Equal("FY-GLP04/FY-GLP04", strGrilles)
        Assert.InRange(sngQ, 1.0F, 299.0F)
        Assert.True(blnGraph)
        ' The row keeps both grille part numbers, the three duct codes, the lengths, GrilleCnt 2,
        ' both room names and LH 0 (notch 0).
        Assert.Equal("ZB-15M|FY-GLP04|FY-GLP04|F0|F0|D0|2|3|4|1|2|主寝室|子供室１|0",
                     ReadRows(strDb, "select Hinban, HinbanA1, HinbanA2, DuctCode_0, DuctCode_1, DuctCode_2, Dlen_0, Dlen_1, Dlen_2, Dpos_2, GrilleCnt, RoomName_0, RoomName_1, LH from tblDuctPipeMulti"))
        ' EffectQ: the airflow at the operating point times the units of the row.
        Assert.True(CSng(ReadRows(strDb, "select EffectQ from tblDuctPipeMulti")) >= sngQ)
    End Sub

    '-------------------------------------------------------------------------------
    '  Q-hi parts (ZQ-10T): frmQhiDuct edits the parts code, which 適用 puts in the row
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub QhiParts_CodeToTheRow()
        Dim strDb As String = NewProject("QHIPARTS")
        Dim driver As New DialogDriver()
        Dim intRow As Integer
        Dim strName As String = ""

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          intRow = SelectRow(main, "ZD-10A")
                          ' ZQ-10T of equipment type 23 replaces the model, so frmHinban offers
                          ' cmdQhiBu.
                          SetModel(main, intRow, "ZQ-10T", 30001, 23)

                          driver.Add("frmHinban", Sub(f)
                                                      driver.Add("frmQhiDuct", Sub(d)
                                                                                   ' The standard code: one FY-PW041.
                                                                                   Assert.Equal(1D, DirectCast(Ctl(d, "nudBuzai_3"), NumericUpDown).Value)
                                                                                   ' The part name is read before the counts change.
                                                                                   strName = Ctl(d, "lblBuzai_1").Text
                                                                                   ' The counts are set on the NumericUpDown controls
                                                                                   ' directly. OK_Button then builds the parts code
                                                                                   ' from them.
                                                                                   DirectCast(Ctl(d, "nudBuzai_1"), NumericUpDown).Value = 1
                                                                                   DirectCast(Ctl(d, "nudBuzai_3"), NumericUpDown).Value = 12
                                                                                   ClickButton(d, "OK_Button")
                                                                               End Sub)
                                                      ClickButton(f, "cmdQhiBu")
                                                      ' The code that the dialog returns is kept on
                                                      ' cmdQhiBu.Tag until 適用.
                                                      Assert.Equal("11012000", CStr(Ctl(f, "cmdQhiBu").Tag))
                                                      ClickButton(f, "cmdApply")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                          Assert.Equal(New String() {"frmHinban", "frmQhiDuct"}, driver.Seen.ToArray())
                          ' After 適用 the same code text sits in column 42, where a plain duct
                          ' leaves "1".
                          Assert.Equal("11012000", CStr(Grid(main, "flexSelect")(intRow, 42)))
                      End Sub)

        ' The label starts with the part number followed by a full-width space, then the rest of
        ' the name.
        Assert.StartsWith("FY-ETH04　", strName)
    End Sub

    '-------------------------------------------------------------------------------
    '  Duct kind of a natural inlet (ZN-10A): frmDuctSyu writes the kind into tblDuctPipe
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub DuctKind_NaturalInlet()
        Dim strDb As String = NewProject("DUCTSYU")
        Dim driver As New DialogDriver()

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          ' ZN-10A of equipment type 120 makes cmdDuctSyu visible in frmHinban.
                          SetModel(main, SelectRow(main, "ZD-10A"), "ZN-10A", 120201, 120)

                          driver.Add("frmHinban", Sub(f)
                                                      driver.Add("frmDuctSyu", Sub(d)
                                                                                   SelectDuct(d, "cboSyu", "F0")
                                                                                   ' OK_Button closes frmDuctSyu with F0 chosen. The
                                                                                   ' kind is written only when frmHinban is applied.
                                                                                   ClickButton(d, "OK_Button")
                                                                               End Sub)
                                                      Assert.True(Ctl(f, "cmdDuctSyu").Visible)
                                                      ClickButton(f, "cmdDuctSyu")
                                                      ClickButton(f, "cmdApply")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                          Assert.Equal(New String() {"frmHinban", "frmDuctSyu"}, driver.Seen.ToArray())
                      End Sub)

        ' The query is restricted to the ZN-10A rows with a non-empty Syu, and it expects KikiFlg
        ' 9 with the chosen code.
        Assert.Equal("9|F0", ReadRows(strDb, "select KikiFlg, DuctCode from tblDuctPipe where Hinban like 'ZN-10A%' and Syu <> ''"))
    End Sub

    '-------------------------------------------------------------------------------
    '  Duct extension of a two-stage duct unit (ZK-15A, shape S3): frmDuctExtension
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub DuctExtension_TwoStageUnit()
        Dim strDb As String = NewProject("DUCTEXT")
        Dim driver As New DialogDriver()

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          ' ZK-15A of equipment type 13 makes cmdDuctExten visible.
                          SetModel(main, SelectRow(main, "ZD-10A"), "ZK-15A", 100201, 13)

                          driver.Add("frmHinban", Sub(f)
                                                      driver.Add("frmDuctExtension", Sub(d)
                                                                                         ' PerformClick raises the radio button's Click event
                                                                                         ' as a user click does, so the extension option
                                                                                         ' takes effect before the duct kind is picked.
                                                                                         DirectCast(Ctl(d, "optExtension_1"), RadioButton).PerformClick()
                                                                                         SelectDuct(d, "cboSyu", "D0")
                                                                                         Ctl(d, "txtDuctLen").Text = "2.5"
                                                                                         ClickButton(d, "OK_Button")
                                                                                     End Sub)
                                                      Assert.True(Ctl(f, "cmdDuctExten").Visible)
                                                      ClickButton(f, "cmdDuctExten")
                                                      ClickButton(f, "cmdApply")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                          Assert.Equal(New String() {"frmHinban", "frmDuctExtension"}, driver.Seen.ToArray())
                      End Sub)

        ' The extension is stored as a tblDuctPipe row with KikiFlg 9, code D0 and length 2.5.
        Assert.Equal("ZK-15A|9|D0|2.5", ReadRows(strDb, "select Hinban, KikiFlg, DuctCode, Dlen from tblDuctPipe"))
    End Sub

    '-------------------------------------------------------------------------------
    '  Duct extension: a duct kind with a length chosen, then "no extension" again: OK takes it
    '  without a length
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub DuctExtension_NoExtensionTakesNoLength()
        Dim strDb As String = NewProject("DUCTEXT0")
        Dim driver As New DialogDriver()
        Dim blnClosed As Boolean

        RunUi(driver, Sub()
                          Dim main As Form = StartMain(driver)
                          SetModel(main, SelectRow(main, "ZD-10A"), "ZK-15A", 100201, 13)

                          driver.Add("frmHinban", Sub(f)
                                                      driver.Add("frmDuctExtension", Sub(d)
                                                                                         DirectCast(Ctl(d, "optExtension_1"), RadioButton).PerformClick()
                                                                                         SelectDuct(d, "cboSyu", "D0")
                                                                                         ' Choosing an extension and a duct kind enables the
                                                                                         ' length box. The test then returns to "no
                                                                                         ' extension" with the box still empty.
                                                                                         Assert.True(Ctl(d, "txtDuctLen").Enabled)
                                                                                         DirectCast(Ctl(d, "optExtension_0"), RadioButton).PerformClick()
                                                                                         ClickButton(d, "OK_Button")
                                                                                         ' OK must close the dialog with OK even though no
                                                                                         ' length was typed.
                                                                                         blnClosed = (d.DialogResult = DialogResult.OK)
                                                                                         ' If OK did not close it, the result is forced to
                                                                                         ' Cancel so the modal call returns and the test
                                                                                         ' fails on the assert instead of hanging.
                                                                                         If Not blnClosed Then d.DialogResult = DialogResult.Cancel
                                                                                     End Sub)
                                                      ClickButton(f, "cmdDuctExten")
                                                      ' frmHinban is cancelled, so nothing reaches
                                                      ' tblDuctPipe. The count of 0 then shows that
                                                      ' cancelling saves no duct row.
                                                      ClickButton(f, "cmdCancel")
                                                  End Sub)
                          InvokeHandler(main, "cmdHinban_Click", Ctl(main, "cmdHinban_0"))
                      End Sub)

        Assert.Equal(New String() {"frmHinban", "frmDuctExtension"}, driver.Seen.ToArray())
        Assert.True(blnClosed)
        Assert.Equal("0", ReadRows(strDb, "select count(*) from tblDuctPipe"))
    End Sub

    '-------------------------------------------------------------------------------
    '  Duct estimate (frmDuctMitu): with a joint row written (FY品番), 継手 なし drops it, and the
    '  totals of row 1 are those of the duct rows left
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub DuctEstimate_NoJointsTotalsTheRowsLeft()
        ' This test needs no work copy. The estimate form works only on its grid and the masters.
        Dim driver As New DialogDriver()
        Dim strTotals As String = ""
        Dim intRows As Integer

        RunUi(driver, Sub()
                          ' Without StartMain, the driver is started and the masters opened by
                          ' hand, so that the form can be used on its own.
                          driver.Start()
                          OpenMasters()
                          ' DefaultForm returns the default instance of frmDuctMitu. With Option
                          ' Strict Off, the calls on d and g below are late-bound.
                          Dim d As Object = DefaultForm("frmDuctMitu")
                          Dim g As Object = Grid(d, "flexDuctList")
                          ' InitiailizeControl is called as it is spelled. It sets up flexDuctList
                          ' before the rows are filled.
                          d.InitiailizeControl()
                          ' A duct row (3 × 1000, the rows up to intLEnd), and a joint row after it
                          ' (2 × 500) with the totals as SetTugite leaves them.
                          g(2, 0) = "D0" : g(2, 1) = "ZDS-10" : g(2, 3) = 1000
                          ' Columns 6 and 7 are quantity and amount, repeated in 10 and 11. For
                          ' the duct row, 3 × 1000 = 3000.
                          g(2, 6) = 3 : g(2, 7) = 3000 : g(2, 10) = 3 : g(2, 11) = 3000
                          ' intLEnd marks row 2 as the last duct row, so the joint row at 3 is the
                          ' one 継手 なし is expected to drop.
                          SetGlobal("basMituTotal", "intLEnd", 2)
                          g.Rows.Count = 4
                          g(3, 0) = "T1" : g(3, 1) = "FY-J10" : g(3, 3) = 500
                          g(3, 6) = 2 : g(3, 7) = 1000 : g(3, 10) = 2 : g(3, 11) = 1000
                          ' CalcDuctKin is a shared method, so the target is Nothing. Row 1
                          ' receives the sum of both rows, 3000 + 1000 = 4,000.
                          mAsm.GetType("EFanPlanPh04.basMituTotal", True).InvokeMember("CalcDuctKin", BindingFlags.InvokeMethod Or mcFlags, Nothing, Nothing, Nothing)
                          Assert.Equal("4,000", CStr(g(1, 7)))
                          ' optFYVB_0 is checked before Tag becomes "START". The later check of
                          ' optFYVB_2 is the 継手 なし change whose effect the asserts read.
                          DirectCast(Ctl(d, "optFYVB_0"), RadioButton).Checked = True
                          d.Tag = "START"
                          DirectCast(Ctl(d, "optFYVB_2"), RadioButton).Checked = True
                          intRows = g.Rows.Count
                          strTotals = g(1, 7) & "|" & g(1, 11)
                      End Sub)
        Assert.Empty(driver.Seen)

        ' The joint row was removed and the grid shrank from 4 rows back to 3.
        Assert.Equal(3, intRows)
        ' After the drop, both total columns of row 1 equal the duct row alone: 3,000.
        Assert.Equal("3,000|3,000", strTotals)
    End Sub

    '-------------------------------------------------------------------------------
    '  The pressure formula: Pr = [λ·L/D + ζB·n]·Pv·(Q/Qs)² + ζ·Pv·(Q/Qs)², Pv = ½ρ(Qs/3600/(πD²/4))²
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub PressureFormula_Rules()
        Dim results As New Dictionary(Of String, Single)
        Dim driver As New DialogDriver()

        RunUi(driver, Sub()
                           driver.Start()
                           OpenMasters()
                           Dim d As Object = DefaultForm("frmHinPQDuct")
                           ' As the start-up recalculation (frmMain.CalcPQPipe) prepares the dialog.
                           d.Tag = "Initialize"
                           d.InitilizeControls()
                           d.Tag = ""
                           ' Mode 1 is the single duct with D = 0.1 m. λ·L/D = 0.02·5/0.1 = 1.0
                           ' from boxes 0 and 2, and ζB·n = 0.3·2 = 0.6 from boxes 1 and 3.
                           SetGlobal("basPqPrint", "mintPQDuctMode", 1S)
                           SetGlobal("basPqPrint", "msngDuctD", 0.1F)
                           d.txtInput(0).Text = "0.02"
                           d.txtInput(1).Text = "0.3"
                           d.txtInput(2).Text = "5"
                           d.txtInput(3).Text = "2"
                           ' mintZetaHand is cleared, and lblP (1.3) is the terminal ζ, the last
                           ' term of the formula.
                           SetMember(d, "mintZetaHand", 0S)
                           Ctl(d, "lblP").Text = "1.3"
                           ' The keys read "Qs/Q", for example "250/100". Each reference airflow
                           ' Qs is tried with airflows 0, 100 and 200 m3/h.
                           For Each sngQs As Single In New Single() {100, 250}
                               SetGlobal("basPqPrint", "msngQs", sngQs)
                               For Each sngQ As Single In New Single() {0, 100, 200}
                                   results(sngQs & "/" & sngQ) = CalcPr("CalcDuctPipe", sngQ)
                               Next
                           Next
                           ' Direct input without a duct: only the outdoor terminal remains.
                           d.txtInput(2).Text = "0"
                           d.txtInput(3).Text = "0"
                           results("terminal") = CalcPr("CalcDuctPipe", 100)
                       End Sub)
        Assert.Empty(driver.Seen)

        ' v = 100/3600/(π·0.05²) = 3.537 m/s, Pv = 0.6·v² = 7.506 Pa; (1.0 + 0.6)·7.506 + 1.3·7.506 = 21.77 Pa.
        Assert.Equal(21.77, results("250/100"), 1)
        ' At zero airflow (Q/Qs)² is 0, so every term is zero.
        Assert.Equal(0.0, results("250/0"), 3)
        ' The square law, and the reference airflow Qs cancels out.
        Assert.Equal(4 * results("250/100"), results("250/200"), 2)
        Assert.Equal(results("250/100"), results("100/100"), 2)
        Assert.Equal(1.3 * 7.506, results("terminal"), 1)
    End Sub

    <Fact>
    Public Sub PressureFormula_SeveralRoomsTakeTheWorseBranch()
        Dim results As New Dictionary(Of String, Single)
        Dim driver As New DialogDriver()

        RunUi(driver, Sub()
                           driver.Start()
                           OpenMasters()
                           ' The same preparation as above, for the several-rooms dialog and its
                           ' own module state.
                           Dim d As Object = DefaultForm("frmHinPQDuctMulti")
                           Dim i As Integer
                           ' As the start-up recalculation (frmMain.CalcPQPipeMulti) prepares the dialog.
                           d.Tag = "Initialize"
                           d.InitilizeControls()
                           ' Mode 3 is the several-rooms case. Its worked value uses a 0.1 m
                           ' branch diameter.
                           SetGlobal("basPqPrint", "mintPQDuctMode", 3S)
                           SetGlobal("basPqPrint", "msngDuctD", 0.15F)
                           SetGlobal("basPqPrint", "msngQs", 300.0F)
                           SetGlobal("basPqPrint", "mintRASizeP", 100S)
                           ' All twelve boxes are cleared, and lblP and mintZetaHandB1 are set to
                           ' 0. Only the grille ζ of 1.2 on each branch then contributes.
                           For i = 0 To 11
                               d.txtInput(i).Text = "0"
                           Next
                           d.mintZetaHandB1 = 0S
                           Ctl(d, "lblP").Text = "0"
                           Ctl(d, "txtZetaA1").Text = "1.2"
                           Ctl(d, "txtZetaA2").Text = "1.2"
                           ' One grille at 100 m3/h and two grilles at 200 m3/h give each branch
                           ' the same 100 m3/h, so both results must match.
                           SetGlobal("basPqPrint", "mintGrilleCnt", 1S)
                           results("one") = CalcPr("CalcDuctPipeMulti", 100)
                           SetGlobal("basPqPrint", "mintGrilleCnt", 2S)
                           results("two") = CalcPr("CalcDuctPipeMulti", 200)
                           ' A longer duct to the second room makes that branch the one the fan sees.
                           d.txtInput(4).Text = "0.04"
                           d.txtInput(6).Text = "3"
                           results("longer") = CalcPr("CalcDuctPipeMulti", 200)
                       End Sub)
        Assert.Empty(driver.Seen)

        ' Two grilles share 200 m3/h: each branch carries 100 m3/h, as one grille at 100 m3/h.
        Assert.Equal(results("one"), results("two"), 2)
        ' The larger branch loss sets the result, so the result must rise above the equal-branch
        ' case.
        Assert.True(results("longer") > results("two"))
        ' 1.2·0.6·(100/3600/(π·0.05²))² = 9.007 Pa
        Assert.Equal(9.01, results("one"), 1)
    End Sub

    '-------------------------------------------------------------------------------
    '  The fan curve between its master points: the natural cubic spline of basSpline (PQ graph
    '  and operating point) and of basSplineYuatu (component curves). Its second derivatives u
    '  solve h(i-1)/6·u(i-1) + (h(i-1)+h(i))/3·u(i) + h(i)/6·u(i+1) = Δ slope at each inner point,
    '  u = 0 at both ends.
    '-------------------------------------------------------------------------------
    <Fact>
    Public Sub FanCurve_SplineThroughMasterPoints()
        ' Curves alternate airflow and pressure arrays: entries 0 and 1 form the first curve,
        ' entries 2 and 3 the second.
        Dim driver As New DialogDriver()
        ' ZP-10A EA notch 1, 50 Hz (tbl_fan_pq), and a curve of three points (one inner point).
        Dim curves()() As Single = {New Single() {0, 15, 30, 40}, New Single() {60, 45, 25, 0},
                                    New Single() {0, 20, 40}, New Single() {110, 70, 0}}
        ' Each curve adds two u arrays, one from basSpline and one from basSplineYuatu, so lstU
        ' holds four.
        Dim lstU As New List(Of Double())

        RunUi(driver, Sub()
                           driver.Start()
                           OpenMasters()
                           ' Step 2 takes each airflow and pressure pair of curves once.
                           For c As Integer = 0 To curves.Length - 1 Step 2
                               ' The arrays are sized 0 to 50, and only the first n points are
                               ' copied. mintPQ_CNT and gintPQ_CNTB tell the splines how many
                               ' points to use.
                               Dim sngQ(50) As Single
                               Dim sngP(50) As Single
                               Dim n As Integer = curves(c).Length
                               Array.Copy(curves(c), sngQ, n)
                               Array.Copy(curves(c + 1), sngP, n)
                               SetGlobal("basPqPrintSpline", "mintPQ_CNT", n)
                               SetGlobal("basPqPrintSpline", "mintDC", 0)
                               mAsm.GetType("EFanPlanPh04.basSpline", True).InvokeMember("mSpline", BindingFlags.InvokeMethod Or mcFlags, Nothing, Nothing, New Object() {sngQ, sngP})
                               ' Only the first n-1 second derivatives are taken, and 0 is
                               ' appended as the last one, the natural end condition from the
                               ' header.
                               lstU.Add(DirectCast(GetGlobal("basSpline", "gdblCalcU"), Double()).Take(n - 1).Concat({0.0}).ToArray())
                               ' Slot 0 of gintPQ_CNTB is the point count of curve 0, which
                               ' matches the 0S curve index passed to mSplineforYuatu.
                               DirectCast(GetGlobal("basSplineYuatu", "gintPQ_CNTB"), Short())(0) = CShort(n)
                               mAsm.GetType("EFanPlanPh04.basSplineYuatu", True).InvokeMember("mSplineforYuatu", BindingFlags.InvokeMethod Or mcFlags, Nothing, Nothing, New Object() {sngQ, sngP, 0S})
                               lstU.Add(DirectCast(GetGlobal("basSplineYuatu", "gdblCalcUB0"), Double()).Take(n - 1).Concat({0.0}).ToArray())
                           Next
                       End Sub)
        Assert.Empty(driver.Seen)

        ' k \ 2 maps both u arrays of a curve back to the same pair. With k = 3, for example, it
        ' uses curves(2) and curves(3).
        For k As Integer = 0 To lstU.Count - 1
            Dim x() As Single = curves((k \ 2) * 2)
            Dim y() As Single = curves((k \ 2) * 2 + 1)
            Dim u() As Double = lstU(k)
            ' The natural spline starts with u = 0 at the first point.
            Assert.Equal(0.0, u(0))
            For i As Integer = 1 To x.Length - 2
                Dim h0 As Double = x(i) - x(i - 1)
                Dim h1 As Double = x(i + 1) - x(i)
                ' For the three-point curve, h0 = h1 = 20. The slope change is (0−70)/20 −
                ' (70−110)/20 = −1.5, so (40/3)·u(1) = −1.5 gives u(1) = −0.1125.
                Assert.Equal((y(i + 1) - y(i)) / h1 - (y(i) - y(i - 1)) / h0,
                             h0 / 6 * u(i - 1) + (h0 + h1) / 3 * u(i) + h1 / 6 * u(i + 1), 6)
            Next
        Next
    End Sub

    '===============================================================================
    '  The program
    '===============================================================================

    ' Pr of basPqPrint.<strSub>(-1, 0, Q, Pr): the calculation only.
    Private Shared Function CalcPr(ByVal strSub As String, ByVal sngQ As Single) As Single
        ' The first two arguments, -1 and 0, select the calculation-only call. Pr is the fourth,
        ' ByRef argument, which InvokeMember writes back into args.
        Dim args() As Object = {-1S, 0S, sngQ, 0.0F}
        ' The procedures of basPqPrint are shared, so the target is Nothing. Its result is read
        ' from args(3) afterwards.
        mAsm.GetType("EFanPlanPh04.basPqPrint", True).InvokeMember(strSub, BindingFlags.InvokeMethod Or mcFlags, Nothing, Nothing, args)
        Return CSng(args(3))
    End Function

    ' A work copy of the project template with the sample house on plan 23 (第三種, its duct fans),
    ' and the program's folders and [Link] values pointing at it. Returns the path of the work copy.
    Private Function NewProject(ByVal strKanriNo As String) As String
        ' The call is qualified with Ph04TestSupport so that it reaches the support method and not
        ' this same-named instance function.
        Dim strDb As String = Ph04TestSupport.NewProject(strKanriNo)

        ' The update has no WHERE clause, so every plan row of the work copy becomes plan 23
        ' before the main screen opens it.
        Execute(strDb, "UPDATE tblPlan SET PlanNo=23, PlanName='ｾﾝｻｰ24システム', PlanNameEdit='ｾﾝｻｰ24システム'")
        Return strDb
    End Function

    ' Puts another model into the row, as a model change in frmHinban leaves it (part number,
    ' equipment type and flag), so that frmHinban opens on it.
    Private Sub SetModel(ByVal main As Form, ByVal intRow As Integer, ByVal strHinban As String, ByVal intKikiFlg_N As Integer, ByVal intKikiType As Short)
        ' Column 23 and column 52 both receive the part number. Column 22 receives the name from
        ' Hinmei, column 40 the equipment type and column 55 the flag.
        Dim flex As Object = Grid(main, "flexSelect")

        flex(intRow, 23) = strHinban
        flex(intRow, 52) = strHinban
        flex(intRow, 22) = Hinmei(strHinban)
        flex(intRow, 40) = intKikiType
        flex(intRow, 55) = intKikiFlg_N
        ' Setting Row last makes the changed row current, so the row button opens frmHinban on
        ' this model.
        flex.Row = intRow
    End Sub
End Class
