Imports System.Reflection
Imports AxiPlotLibrary

''' <summary>
''' The flights database screen: frmDisplayFlights, opened from the start menu, lists what
''' the import stored (single.dat N12345, single4.dat N4CYL, twin.dat N760TW) and works on it with
''' Plot, Properties, Delete, Data Trends, Update and Compact. A "restart" is a new screen from the
''' start menu, which reads everything back from EzTrends.mdb.
''' </summary>
Public Class FlightsDatabaseTests
    Implements IDisposable

    ''' <summary>
    ''' Exercises the flights database screen end to end against a freshly built program folder and
    ''' database. The constructor imports three data files through frmArchives and then opens the
    ''' screen from the start menu. Each test selects list rows by their first word (Pick), fires
    ''' toolbar buttons by tag (Tool) and answers dialogs with DialogWatcher and FileDialogAnswer.
    ''' It then checks both the visible list and the stored rows read back through Nums. Most tests
    ''' finish by calling OpenScreen again, so a change has to survive a reload from the database
    ''' and not only show in the open list. Hidden selects the non-public instance handlers that are
    ''' invoked to stand in for real clicks.
    ''' </summary>
    Private Shared ReadOnly Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' The order matters: the program folder is reset first so the database starts empty, and all
    ''' three files are stored before the screen opens so its first read sees them. Row IDs follow
    ''' import order, so single.dat's flights take Flt_File_ID 1 to 3; the Plot test expects 2 for
    ''' flight 102.
    ''' </summary>
    Public Sub New()
        FreshProgramFolder()
        frmEzSave1 = New frmEzSave
        For Each name As String In {"single.dat", "single4.dat", "twin.dat"}
            Store(DataFile(name))
        Next
        OpenScreen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseLoadedFlight()
        ' ToList takes a snapshot first, because disposing a form removes it from
        ' Application.OpenForms while the loop would still be walking that collection.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x Is frmTrendsRange OrElse TypeOf x Is frmDisplayFlights).ToList()
            f.Dispose()
        Next
        frmEzSave1.Dispose()
    End Sub

    ''' <summary>Imports a file as the command line does: frmArchives decodes, lists and stores it.</summary>
    Private Shared Sub Store(ByVal file As String)
        ' Each file gets a new frmArchives and a new Decomp, so nothing from one import is carried
        ' into the next; the form is disposed once the file is stored.
        frmArchives1 = New frmArchives
        frmArchives1.Show()
        NewDecomp = New Decomp
        frmArchives1.ExpandDatFile(file)
        frmArchives1.Dispose()
    End Sub

    ''' <summary>Start menu, "View Flights of Decompressed Files".</summary>
    Private Shared Sub OpenScreen()
        ' Disposing the previous screen first means the list examined afterwards belongs to the
        ' screen that the start menu button opens, which is what the tests treat as a restart.
        If frmdisplayflights1 IsNot Nothing Then frmdisplayflights1.Dispose()
        frmEzSave1.Show()
        frmEzSave1.cmdCompare.PerformClick()
    End Sub

    ''' <summary>The list as first words: aircraft names and "Flt#n-".</summary>
    Private Shared Function Listed() As String()
        ' Takes the first space-separated word of every row, in display order, with aircraft rows
        ' and flight rows mixed; for example "Flt#101- 0.15 Hours ..." becomes "Flt#101-".
        Return frmdisplayflights1.lvwFlights.Items.Cast(Of ListViewItem).Select(Function(i) i.Text.Split(" "c)(0)).ToArray()
    End Function

    Private Shared Function Pick(ByVal first As String) As ListViewItem
        ' All selections are cleared first, so exactly one row is selected when a button then acts
        ' on the selection.
        Dim items = frmdisplayflights1.lvwFlights.Items.Cast(Of ListViewItem)
        For Each i As ListViewItem In items
            i.Selected = False
        Next
        ' First throws if no row starts with that word, and that makes the calling test fail at
        ' this point.
        Dim item As ListViewItem = items.First(Function(i) i.Text.Split(" "c)(0) = first)
        item.Selected = True
        Return item
    End Function

    Private Shared Sub Tool(ByVal tag As String)
        Dim bar As ToolBar = frmdisplayflights1.ToolBar1
        ' ToolBar buttons have no PerformClick, so the protected OnButtonClick is invoked to raise
        ' ButtonClick as a click would. The button is found by its Tag, and a tag that is not on
        ' the bar makes First throw.
        GetType(ToolBar).GetMethod("OnButtonClick", Hidden).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons.Cast(Of ToolBarButton).First(Function(b) b.Tag = tag))})
    End Sub

    Private Shared Function Nums(ByVal sql As String) As String
        ' Joins the first column of every result row with commas after CStr, so flight numbers 101
        ' and 102 give "101,102" and an empty result gives "".
        Return String.Join(",", DbRows(sql).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Function

    <Fact>
    Public Sub StoredFlightsAreListedByAircraftAfterAFreshStartAndSortByAnyColumn()
        ' Each aircraft row is followed by its own flights, with the aircraft in import order.
        Assert.Equal({"N12345", "Flt#101-", "Flt#102-", "Flt#103-", "N4CYL", "Flt#7-", "Flt#8-", "N760TW", "Flt#21-", "Flt#22-"}, Listed())
        ' The Tag is a ';'-separated record: the folder without a trailing slash, the file name,
        ' the flight number, the aircraft and one more field. Index 5 is skipped, and index 6 must
        ' equal the flight's Flt_File_ID.
        Dim tag As String() = Split(Pick("Flt#22-").Tag, ";")
        Assert.Equal({WorkDir.TrimEnd("/"c), "twin.dat", "22", "N760TW", "760"}, tag.Take(5).ToArray())
        Assert.Equal(Nums("SELECT Flt_File_ID FROM FLTFILE WHERE Flt_Num = 22"), tag(6))

        ' Calls the protected OnColumnClick, which raises ColumnClick as a header click does.
        Dim click = Sub(col As Integer) GetType(ListView).GetMethod("OnColumnClick", Hidden).Invoke(frmdisplayflights1.lvwFlights, {New ColumnClickEventArgs(col)})
        click(1)
        ' Sorting on column 1 reverses the flights inside each aircraft group while leaving the
        ' aircraft rows where they were, and the header gains a "[-]" marker.
        Assert.Equal({"N12345", "Flt#103-", "Flt#102-", "Flt#101-", "N4CYL", "Flt#8-", "Flt#7-", "N760TW", "Flt#22-", "Flt#21-"}, Listed())
        Assert.Equal("Date and Time [-]", frmdisplayflights1.lvwFlights.Columns(1).Text)
        click(2)
        ' After two clicks on column 2 the flights are again reordered only inside their groups,
        ' for example N12345 becomes 103, 101, 102.
        click(2)
        Assert.Equal({"N12345", "Flt#103-", "Flt#101-", "Flt#102-", "N4CYL", "Flt#8-", "Flt#7-", "N760TW", "Flt#22-", "Flt#21-"}, Listed())
    End Sub

    <Fact>
    Public Sub PlotLoadsTheFlightAndAMissingFileOffersToDeleteItsRow()
        ' Removing the data file makes Plot find it missing. The queued Yes accepts deleting the
        ' flight's row and the OK dismisses the message that follows, in the same order the
        ' dialogs appear.
        File.Delete(WorkDir & "single4.dat")
        Pick("Flt#7-")
        Using w As New DialogWatcher
            w.Answers.Enqueue(DialogResult.Yes)
            w.Answers.Enqueue(DialogResult.OK)
            frmdisplayflights1.cmdPlot.PerformClick()
            Assert.Contains("""" & WorkDir & "single4.dat"" does not exist now", w.Seen(0))
        End Using
        ' Only flight 7's row is gone; flight 8 of the same missing file keeps its row.
        Assert.Equal("101,102,103,8,21,22", Nums("SELECT Flt_Num FROM FLTFILE ORDER BY Flt_File_ID"))
        Assert.DoesNotContain("Flt#7-", Listed())

        Pick("Flt#102-")
        frmdisplayflights1.cmdPlot.PerformClick()
        ' FltID and Flt_File_ID_Arr each hold one entry, flight number 102 and its row ID 2, and
        ' the 120 grid rows are that flight's records.
        Assert.Equal({102}, FltID)
        Assert.Equal({2}, Flt_File_ID_Arr)
        Assert.Equal(120, CType(RawData1.dgvCsvsheet.DataSource, DataTable).Rows.Count)
        Assert.True(MainForm.Visible AndAlso Graph1.Visible)
        Assert.False(frmdisplayflights1.Visible)
    End Sub

    <Fact>
    Public Sub PropertiesChangesTheDataFilePathAndItHoldsAfterARestart()
        Directory.CreateDirectory(WorkDir & "moved")
        ' Moving the file leaves the stored path pointing to the old folder.
        File.Move(WorkDir & "single.dat", WorkDir & "moved/single.dat")
        Pick("Flt#101-")
        Dim shownPath As String = Nothing
        ' Properties is modal, so Tool blocks until it closes. The 100 ms timer polls for the form
        ' meanwhile, stops on its first visible tick, records the path shown and clicks Change
        ' Path, which FileDialogAnswer answers with the moved file, and then OK.
        Using w As New DialogWatcher, answer As New FileDialogAnswer(WorkDir & "moved/single.dat", "Open"), t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   Dim p As frmProperties = Application.OpenForms.OfType(Of frmProperties).FirstOrDefault()
                                   ' A tick can fire before the dialog has been created or shown,
                                   ' and such a tick does nothing and waits for the next one.
                                   If p Is Nothing OrElse Not p.Visible Then Exit Sub
                                   t.Stop()
                                   shownPath = p.txtPath.Text
                                   p.btnChangePath.PerformClick()
                                   p.btnOK.PerformClick()
                               End Sub
            t.Start()
            Tool("Property")
            Assert.Equal({"File location has been changed."}, w.Seen.ToArray())
        End Using
        Assert.Equal(WorkDir.TrimEnd("/"c), shownPath)
        ' The DATAFILE row for single.dat now holds the new folder.
        Assert.Equal(WorkDir & "moved", Nums("SELECT File_Path FROM DATAFILE WHERE File_Name = 'single.dat'"))
        OpenScreen()
        ' After the reload, flight 103 of the same file also carries the new folder, so the change
        ' is kept per data file and not per flight.
        Assert.Equal(WorkDir & "moved", Split(Pick("Flt#103-").Tag, ";")(0))
    End Sub

    <Fact>
    Public Sub DeleteRemovesAnAircraftWithItsFlightsOrOneFlightAndItHoldsAfterARestart()
        Using w As New DialogWatcher
            ' An aircraft is deleted first and then a single flight. Each delete needs Yes to the
            ' confirmation and OK to the result, which makes two dialogs per delete and four in
            ' all.
            For Each item As String In {"N4CYL", "Flt#102-"}
                Pick(item)
                w.Answers.Enqueue(DialogResult.Yes)
                w.Answers.Enqueue(DialogResult.OK)
                Tool("Delete")
            Next
            Assert.Equal(4, w.Seen.Count)
        End Using
        ' Deleting N4CYL removed its aircraft, its data file and flights 7 and 8. Deleting flight
        ' 102 removed only that row, and single.dat stays because flights 101 and 103 still use
        ' it.
        Assert.Equal("N12345,N760TW", Nums("SELECT Aircraft_Name FROM AIRCRAFT ORDER BY Aircraft_ID"))
        Assert.Equal("single.dat,twin.dat", Nums("SELECT File_Name FROM DATAFILE ORDER BY Data_File_ID"))
        Assert.Equal("101,103,21,22", Nums("SELECT Flt_Num FROM FLTFILE ORDER BY Flt_File_ID"))
        OpenScreen()
        Assert.Equal({"N12345", "Flt#101-", "Flt#103-", "N760TW", "Flt#21-", "Flt#22-"}, Listed())
    End Sub

    ''' <summary>Select the aircraft, Data Trends, set the range and Analyze.</summary>
    Private Shared Function Trends(ByVal aircraft As String, ByVal minHours As Decimal) As frmTrendsRange
        ' Single throws unless exactly one Data Trends window is open. The date range covers every
        ' test flight, and valDuration sets the shortest flight duration that is included.
        Pick(aircraft)
        Tool("Data Trends")
        Dim f As frmTrendsRange = Application.OpenForms.OfType(Of frmTrendsRange).Single()
        f.StartDate.Value = #3/1/2024#
        f.EndDate.Value = #12/31/2024#
        f.valDuration.Value = minHours
        f.btnAnalyze.PerformClick()
        Return f
    End Function

    Private Shared Sub ClickPoint(ByVal f As frmTrendsRange, ByVal channel As Integer, ByVal point As Integer)
        ' Invokes the chart's private data-point handler with a channel index and a point index,
        ' as the chart would raise it on a click.
        GetType(frmTrendsRange).GetMethod("AxiPlotX_OnClickDataPoint", Hidden).Invoke(f, {f.AxiPlotX1, New IiPlotXEvents_OnClickDataPointEvent(channel, point)})
    End Sub

    <Fact>
    Public Sub DataTrendsReportsChartsShowsAPointAndExports()
        Dim f As frmTrendsRange = Trends("N12345", 0.1D)
        Dim grid As DataGridView = f.dgvTrendsSheet
        ' With a 0.1 hour minimum, flight 103 (0.07 hours) is left out, so the grid has MAX, MIN
        ' and AVG rows for flights 101 and 102 only, grouped by type.
        Assert.Equal({"101 MAX 1345", "102 MAX 1445", "101 MIN 1224", "102 MIN 1190", "101 AVG 1323", "102 AVG 1341"},
                     grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(2).Value & " " & r.Cells(3).Value))
        Assert.Equal("E1", grid.Columns(3).HeaderText)

        ' EGTs Max adds six channels, E1 to E6, and FF Avg adds one more, so channel 6 is FF Avg
        ' and point 1 is the second reported flight, 102.
        f.EGTsMax.Checked = True
        f.FFAvg.Checked = True
        Dim plot As AxiPlotX = f.AxiPlotX1
        Assert.Equal({"E1 Max", "E2 Max", "E3 Max", "E4 Max", "E5 Max", "E6 Max", "FF Avg"},
                     Enumerable.Range(0, plot.ChannelCount).Select(Function(i) plot.Channel(i).Name))
        Assert.Equal("EGTs", plot.YAxis(0).Title)
        ClickPoint(f, 6, 1)
        Assert.Equal("FF Avg: 13.0; Flight #102; 03/16/24", f.FltLabel.Text)

        Using w As New DialogWatcher, answer As New FileDialogAnswer(WorkDir & "trends.csv", "Save")
            f.btnExport.PerformClick()
            Assert.Equal({"Flight Trends data exported to '" & WorkDir & "trends.csv'"}, w.Seen.ToArray())
        End Using
        Dim lines As String() = File.ReadAllLines(WorkDir & "trends.csv")
        Assert.Equal("Aircraft ID =  N12345", lines(0))
        Assert.StartsWith("Flight #,Flight Date,Type,E1,E2,", lines(5))
        Assert.StartsWith("101,03/15/24 09:12:00,MAX,1345,", lines(6))
        Assert.Equal(12, lines.Length)
        ' The export folder is kept in the preferences as the chosen file's folder, without a
        ' trailing slash.
        Assert.Equal(WorkDir.TrimEnd("/"c), EZP.Prefs.ExportDir)
    End Sub

    ''' <summary>single4.dat as aircraft N4PPH with fuel unit 1 ($F,1: fuel values in whole numbers).</summary>
    Private Shared Function PphFile(ByVal target As String) As String
        ' The same encoding is used to read and write, so the text outside the two replacements is
        ' written back as it was read. The copy comes from the source data folder, not from the
        ' working copy that other tests delete.
        Dim latin As Text.Encoding = Text.Encoding.GetEncoding(28591)
        Dim data As String = File.ReadAllText(SourceDir & "data/single4.dat", latin)
        File.WriteAllText(target, data.Replace("$F,0,", "$F,1,").Replace("$U,N4CYL", "$U,N4PPH"), latin)
        Return target
    End Function

    <Fact>
    Public Sub TrendsShowFuelValuesOfFuelUnitsOtherThanTenths()
        ' Storing the file as a new aircraft and then reopening the screen is needed before N4PPH
        ' can be picked; a minimum of 0 includes every flight.
        Store(PphFile(WorkDir & "pph.dat"))
        OpenScreen()
        Dim f As frmTrendsRange = Trends("N4PPH", 0D)
        Dim ff As Integer = f.dgvTrendsSheet.Columns("FF").Index
        f.FFMax.Checked = True
        ClickPoint(f, 0, 0)
        ' The label's fuel value must match the grid's FF cell for the same flight, so both show
        ' the value in the same scale.
        Assert.Equal("FF Max: " & f.dgvTrendsSheet.Rows(0).Cells(ff).Value & "; Flight #7; 05/02/24", f.FltLabel.Text)
    End Sub

    <Fact>
    Public Sub UpdateStoresFolderFilesDropsRowsOfMissingFilesAndMergesDuplicatesAndItHoldsAfterARestart()
        ' The setup gives Update three cases to handle. A file sits in a nested folder with an
        ' unusual extension, so it is found only with subfolders on. single4.dat is deleted so its
        ' rows point to a missing file. Copies of flight 103 are inserted straight into the
        ' database through SQLite.
        Directory.CreateDirectory(WorkDir & "scan/sub")
        PphFile(WorkDir & "scan/sub/N4.TELVERIA")
        File.Delete(WorkDir & "single4.dat")
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & StartDir & "EzTrends.mdb")
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO FLTFILE (Data_File_ID, Flt_Info, Flt_Num, Flt_Interval, Flt_Duration, Start_DateTime) " &
                                                            "SELECT Data_File_ID, Flt_Info, Flt_Num, Flt_Interval, Flt_Duration, Start_DateTime FROM FLTFILE WHERE Flt_Num = 103", cn)
                cmd.ExecuteNonQuery()
                cmd.ExecuteNonQuery() ' three copies of flight 103 in all
            End Using
        End Using
        ' Update is run with subfolders, deleting rows of missing files and retrieving all
        ' switched on.
        Tool("Update")
        Dim u As frmUpdate = Application.OpenForms.OfType(Of frmUpdate).Single()
        u.txtFolder.Text = WorkDir & "scan"
        u.chkSubfolder.Checked = True
        u.chkDelete.Checked = True
        u.chkRetrieve.Checked = True
        u.btnUpdate.PerformClick()

        ' single4.dat's file row is gone and the rewritten file is stored with its subfolder path.
        ' Each flight number appears once, so the 103 copies were merged, and flights 7 and 8 now
        ' come from N4.TELVERIA.
        Assert.Equal("single.dat,twin.dat,N4.TELVERIA", Nums("SELECT File_Name FROM DATAFILE ORDER BY Data_File_ID"))
        Assert.Equal(WorkDir & "scan/sub", Nums("SELECT File_Path FROM DATAFILE WHERE File_Name = 'N4.TELVERIA'"))
        Assert.Equal("7,8,21,22,101,102,103", Nums("SELECT Flt_Num FROM FLTFILE ORDER BY Flt_Num"))
        OpenScreen()
        ' N4CYL is still listed after the reload, but with no flights under it, before N4PPH and
        ' its flights.
        Assert.Equal({"N12345", "Flt#101-", "Flt#102-", "Flt#103-", "N4CYL", "N4PPH", "Flt#7-", "Flt#8-", "N760TW", "Flt#21-", "Flt#22-"}, Listed())
    End Sub

    <Fact>
    Public Sub CompactKeepsTheFlights()
        Using w As New DialogWatcher
            ' Compacting writes newEzTrends.mdb beside the database. All seven flights remain, and
            ' the list shows 10 rows: three aircraft and seven flights.
            Tool("Compact DB")
            Assert.Equal({"Finished compacting database!"}, w.Seen.ToArray())
        End Using
        Assert.True(File.Exists(StartDir & "newEzTrends.mdb"))
        Assert.Equal("101,102,103,7,8,21,22", Nums("SELECT Flt_Num FROM FLTFILE ORDER BY Flt_File_ID"))
        OpenScreen()
        Assert.Equal(10, Listed().Length)
    End Sub
End Class
