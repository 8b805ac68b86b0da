Imports System.Drawing
Imports System.Reflection

''' <summary>
''' Flight summaries and engine simulators: a flight is loaded as from the command line,
''' then the Flight Summaries and View > Simulator menus are used. Expected values come from the
''' data grid the flight fills (RawData1), the rules from the notes: P mode lights (EGT-800)/47+1
''' LEDs from the bottom, the CHT marker sits at (CHT-250)/22+1, dark inside the bar.
''' </summary>
Public Class SummarySimulatorTests
    Implements IDisposable

    ''' <summary>
    ''' xunit makes a new instance for each test and disposes it afterwards, so every test here
    ''' starts with no flight loaded and no flight list open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseFlights()
    End Sub

    ''' <summary>
    ''' Takes every row of RawData1's DataTable and reads the named column as Double. The expected
    ''' values are computed from it, so they follow whatever the data file holds; a DBNull in the
    ''' column makes CDbl throw.
    ''' </summary>
    Private Shared Function Column(ByVal name As String) As Double()
        Return CType(RawData1.dgvCsvsheet.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(name))).ToArray()
    End Function

    ''' <summary>A user's click on a control: a Run check-button toggles, then Click is raised.</summary>
    Private Shared Sub ClickOn(ByVal c As Control)
        ' Calls the protected OnClick by reflection, which works on any Control, including
        ' check-buttons that have no public PerformClick.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Run, then Run again to stop once until() holds (after 3 s at the most).</summary>
    Private Shared Sub PlayUntil(ByVal btnRun As Control, ByVal until As Func(Of Boolean))
        ClickOn(btnRun)
        ' Pump returns as soon as until() is true, or after 3000 ms. The second click stops play
        ' in both cases, so a timeout only shows up in the asserts after it.
        Pump(3000, until)
        ClickOn(btnRun)
    End Sub

    Private Shared Function Leds(ByVal led As GALDALOR.Instruments.LED.LED) As String
        ' Builds the string from segment 0 upward, 19 in all: '#' where the StyleID is Style2 and
        ' 'o' otherwise. Ten lit from the bottom gives ##########ooooooooo.
        Return String.Concat(Enumerable.Range(0, 19).Select(Function(i) If(led.LEDs(i).StyleID = "Style2", "#", "o")))
    End Function

    ''' <summary>The P-mode column the notes describe, bottom segment first.</summary>
    Private Shared Function PColumn(ByVal egt As Double, ByVal cht As Double) As String
        ' Convert.ToInt32 rounds halves to even. For EGT 1270 and CHT 360, lit = 470/47+1 = 11 and
        ' mark = 110/22+1 = 6. Since 6 < 11, the marker is a dark segment inside the bar:
        ' #####o#####oooooooo.
        Dim lit As Integer = Convert.ToInt32((egt - 800) / 47 + 1), mark As Integer = Convert.ToInt32((cht - 250) / 22 + 1)
        Return String.Concat(Enumerable.Range(1, 19).Select(Function(i) If(i = mark, If(mark < lit, "o", "#"), If(i <= lit, "#", "o"))))
    End Function

    <Fact>
    Public Sub SingleSummaryShowsTheFlightAgainstItsDataAndComesBackAfterItsCloseButton()
        LoadFlights("single.dat", 0)
        MainForm.menuSingleSummary.PerformClick()
        Dim grid As DataGridView = Summary1.SummarySheet
        Assert.True(Summary1.Visible)
        Assert.Equal("101", Summary1.TextBox1.Text)
        Dim e1 As Double() = Column("E1"), c1 As Double() = Column("C1")
        Assert.Equal({"MIN", "AVG", "MAX", "LIMITS"}, {0, 1, 2, 4}.Select(Function(r) CStr(grid.Item(0, r).Value)))
        ' Both sides go through CInt, so the grid's own rounding of the values does not matter.
        ' 1650 and 450 are the LIMITS row for E1 and C1.
        Assert.Equal({CInt(e1.Min()), CInt(e1.Average()), CInt(e1.Max()), 1650}, {0, 1, 2, 4}.Select(Function(r) CInt(grid.Item("E1", r).Value)))
        Assert.Equal({CInt(c1.Min()), CInt(c1.Average()), CInt(c1.Max()), 450}, {0, 1, 2, 4}.Select(Function(r) CInt(grid.Item("C1", r).Value)))
        ' deltas of the AVG row: cylinder 3's CHT runs 3.3 % hot (magenta), cylinder 4's 2.8 % cool (light blue)
        Dim avg As Double() = Enumerable.Range(7, 6).Select(Function(k) CDbl(grid.Item(k, 1).Value)).ToArray()
        ' Format with a % sign multiplies by 100, so an average 0.033 above the mean of the six
        ' gives 3.3 %. The delta sits in column 2, row 5 of deltaSheet.
        Assert.Equal(Format((avg(2) - avg.Average()) / avg.Average(), "0.# %"), Summary1.deltaSheet.Item(2, 5).Value)
        Assert.Equal({Color.FromArgb(204, 51, 153), Color.FromArgb(153, 204, 255), Color.FromArgb(255, 255, 255)},
                     {Summary1.cylTour3.BackColor, Summary1.cylTour4.BackColor, Summary1.cylTube3.BackColor})

        Summary1.Close()
        ' Or evaluates both sides, so this holds only if the form is neither disposed nor visible:
        ' Close hid the instance that the menu reopens below.
        Assert.False(Summary1.IsDisposed Or Summary1.Visible)
        MainForm.menuSingleSummary.PerformClick()
        Assert.True(Summary1.Visible)
    End Sub

    ''' <summary>The data grid gets its window only now, 114 (twin 104) px high, after the load's cursor set its row.</summary>
    <Theory>
    <InlineData("single.dat")>
    <InlineData("twin.dat")>
    Public Sub SummaryAndDataAsTheFirstViewAfterLoadShowsBothAndGoesOn(ByVal name As String)
        LoadFlights(name, 0)
        ' A fixed client area keeps the layout that sets the grid's height the same in every run.
        MainForm.ClientSize = New Size(800, 484)
        Dim item As MenuItem = If(name = "twin.dat", MainForm.menuTSumData, MainForm.menuSSumData)
        item.PerformClick()
        ' Pump lets the messages queued by the click run, since the second assert needs the grid's
        ' window to exist.
        Pump(300)
        Assert.True(If(name = "twin.dat", SummaryTwin1, CType(Summary1, Form)).Visible)
        Assert.True(RawData1.Visible AndAlso RawData1.dgvCsvsheet.IsHandleCreated)
    End Sub

    <Fact>
    Public Sub EngineTypeFlipsTheCylinderRows()
        LoadFlights("single4.dat", 0)
        MainForm.menuSingleSummary.PerformClick()
        ' The panel tops 40 and 80 swap with the engine type and Lycoming puts them back, so each
        ' assert depends on the menu clicks before it.
        Assert.Equal({40, 80}, {Summary1.Panel1.Top, Summary1.Panel2.Top})
        MainForm.menuContinental.PerformClick()
        Assert.Equal({80, 40}, {Summary1.Panel1.Top, Summary1.Panel2.Top})
        Assert.True(Summary1.PictureBox2.Visible And Not Summary1.PictureBox1.Visible)
        MainForm.menuLycoming.PerformClick()
        Assert.Equal({40, 80}, {Summary1.Panel1.Top, Summary1.Panel2.Top})
    End Sub

    <Fact>
    Public Sub CrewAndWeatherAreSavedToTheFlightsRow()
        ' Only index 2 is selected; the asserts below find this flight as Flt_Num 103 in FLTFILE.
        LoadFlights("single.dat", 2)
        MainForm.menuSingleSummary.PerformClick()
        Dim shown As New List(Of String)
        Dim answer As New Timer With {.Interval = 100}
        ' Each time frmFltInfo is open, the timer records row 0 joined with '|', writes into
        ' columns 1 and 2, and saves. cmdEdit is clicked twice, so shown(1) holds what the form
        ' read back after the first save.
        AddHandler answer.Tick, Sub()
                                    For Each f As frmFltInfo In Application.OpenForms.OfType(Of frmFltInfo).ToList()
                                        Dim t As DataTable = f.dgFltInfo.DataSource
                                        shown.Add(String.Join("|", t.Rows(0).ItemArray))
                                        t.Rows(0)(1) = "J. Doe" : t.Rows(0)(2) = "IMC, icing"
                                        f.cmdSave.PerformClick()
                                    Next
                                End Sub
        answer.Start()
        Summary1.cmdEdit.PerformClick()
        Summary1.cmdEdit.PerformClick()
        answer.Dispose()
        Assert.Equal("Flt#103", shown(0).Split("-"c)(0))
        Assert.EndsWith("|J. Doe|IMC, icing", shown(1))
        ' Read straight from the SQLite file, so the save must have reached the database and not
        ' only the form's DataTable.
        Dim row As DataRow = DbRows("SELECT Crew, Weather FROM FLTFILE WHERE Flt_Num = 103").Rows(0)
        Assert.Equal({"J. Doe", "IMC, icing"}, {CStr(row(0)), CStr(row(1))})
    End Sub

    <Fact>
    Public Sub TwinSummarySplitsTheEnginesAndComesBackAfterItsCloseButton()
        LoadFlights("twin.dat", 0)
        MainForm.MenuTwinSummary.PerformClick()
        Dim le1 As Double() = Column("LE1"), re1 As Double() = Column("RE1")
        Assert.Equal("LE1", SummaryTwin1.SummarySheet.Columns(1).HeaderText)
        Assert.Equal("RE1", SummaryTwin1.SummarySheetR.Columns(1).HeaderText)
        ' Left-engine columns go to SummarySheet and right-engine columns to SummarySheetR, each
        ' with MIN, AVG and MAX in rows 0 to 2.
        Assert.Equal({CInt(le1.Min()), CInt(le1.Average()), CInt(le1.Max())}, {0, 1, 2}.Select(Function(r) CInt(SummaryTwin1.SummarySheet.Item(1, r).Value)))
        Assert.Equal({CInt(re1.Min()), CInt(re1.Average()), CInt(re1.Max())}, {0, 1, 2}.Select(Function(r) CInt(SummaryTwin1.SummarySheetR.Item(1, r).Value)))
        Assert.True(SummaryTwin1.cylTour6R.Visible)

        SummaryTwin1.Close()
        Assert.False(SummaryTwin1.IsDisposed Or SummaryTwin1.Visible)
        Using w As New DialogWatcher
            MainForm.MenuTwinSummary.PerformClick()
            Assert.Empty(w.Seen)
        End Using
        Assert.True(SummaryTwin1.Visible)
    End Sub

    <Fact>
    Public Sub SingleSimulatorPlaysStepsAndFollowsTheCursor()
        LoadFlights("single.dat", 0)
        MainForm.menuViewSimulator.PerformClick()
        Dim sim As SingleSim = Application.OpenForms.OfType(Of SingleSim).Single()
        Dim e1 As Double() = Column("E1"), c1 As Double() = Column("C1"), e2 As Double() = Column("E2"), rpm As Double() = Column("RPM")
        ' Run stops once rec_idx reaches 2, or after 3 s. The screen then shows record rec_idx -
        ' 1, so rec_idx 2 gives record 1's E1, C1 and RPM.
        PlayUntil(sim.btnRun, Function() sim.rec_idx >= 2)
        Dim r As Integer = sim.rec_idx - 1
        Assert.Equal("Run", sim.btnRun.Text)
        Assert.Equal({e1(r), c1(r), rpm(r)}, {CDbl(sim.txtEGT.Text), CDbl(sim.txtCHT.Text), CDbl(sim.txtRPM.Text)})
        Assert.Equal(PColumn(e1(r), c1(r)), Leds(sim.Led1))
        Assert.True(RawData1.dgvCsvsheet.Rows(r).Selected)

        sim.btnForward.PerformClick() ' next reading (E2) on the next record
        ' After Forward, the EGT box shows E2 of rec_idx itself, not of rec_idx - 1 as after Run.
        Assert.Equal(e2(sim.rec_idx), CDbl(sim.txtEGT.Text))
        Assert.True(sim.Label2.Visible And Not sim.Label1.Visible)

        Graph1.AxiPlotX1.DataCursor(0).Pointer1Position = 50 ' a cursor dragged to the middle
        MainForm.GetCursorPosition(Graph1.AxiPlotX1)
        ' Position 50 maps to the middle record. CInt rounds halves to even, so 11 records give 5,
        ' and 12 records give 11/2 = 5.5, which rounds to 6.
        r = CInt((e1.Length - 1) / 2)
        Assert.Equal(r, sim.rec_idx)
        Assert.Equal(e2(r), CDbl(sim.txtEGT.Text))
        Assert.True(RawData1.dgvCsvsheet.Rows(r).Selected)
    End Sub

    <Fact>
    Public Sub NrmRightAfterTheLastRecordTakesABaseline()
        LoadFlights("single.dat", 0)
        MainForm.menuViewSimulator.PerformClick()
        Dim sim As SingleSim = Application.OpenForms.OfType(Of SingleSim).Single()
        sim.btnBackward.PerformClick() ' wraps to the last record
        ' Play stops as soon as rec_idx leaves the last record, right after that record was shown.
        PlayUntil(sim.btnRun, Function() sim.rec_idx <> sim.total_rec - 1)
        sim.btnNRM.PerformClick()
        Assert.Equal("NRM", sim.lblMode.Text)
        ' NRM lights the ten lowest segments and leaves nine dark.
        Assert.Equal(New String("#"c, 10) & New String("o"c, 9), Leds(sim.Led1))
        ' EGT_NRM is private, so it is read by reflection; its first entry is compared with E1.
        Dim baselines As Integer() = GetType(SingleSim).GetField("EGT_NRM", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(sim)
        Assert.Equal(CInt(Column("E1").Last()), baselines(0)) ' the record on screen, not the next one
    End Sub

    <Fact>
    Public Sub TwinSimulatorPlaysBothEngines()
        LoadFlights("twin.dat", 0)
        MainForm.menuViewSimulator.PerformClick()
        Dim sim As TwinSim = Application.OpenForms.OfType(Of TwinSim).Single()
        Dim le1 As Double() = Column("LE1"), lc1 As Double() = Column("LC1"), re6 As Double() = Column("RE6"), rc6 As Double() = Column("RC6")
        PlayUntil(sim.btnRun, Function() sim.rec_idx >= 2)
        Dim r As Integer = sim.rec_idx - 1
        Assert.Equal({le1(r), lc1(r)}, {CDbl(sim.LEGT.Text), CDbl(sim.LCHT.Text)})
        Assert.Equal(PColumn(le1(r), lc1(r)), Leds(sim.LLed1))
        ' The right engine's RLed6 column follows the same PColumn rule as the left engine's
        ' LLed1.
        Assert.Equal(PColumn(re6(r), rc6(r)), Leds(sim.RLed6))
        Assert.True(RawData1.dgvCsvsheet.Rows(r).Selected)
    End Sub
End Class
