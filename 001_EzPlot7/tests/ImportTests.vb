Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Import: the start menu's three ways into frmArchives (data/CSV file, Palm .PDB, memory
''' stick) decode a file, list its flights and store them; Load opens the main window. Runs under
''' en-US, whose times carry an extra "PM" token.
''' </summary>
Public Class ImportTests
    Implements IDisposable

    ''' <summary>
    ''' Tests the start menu's ways into frmArchives: each opens a file through a dialog answered by
    ''' FileDialogAnswer, decodes it, lists its flights and stores them, and Load moves to the main
    ''' window. The results are checked in the list box, in database rows read through DbRows and in
    ''' the globals the loader fills. The constructor switches the thread to en-US and builds a
    ''' fresh program folder and forms; Dispose closes the flights and restores the culture. This
    ''' field's initializer runs before the constructor body, so it captures the culture that was
    ''' set before en-US replaced it.
    ''' </summary>
    Private ReadOnly culture As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        FreshProgramFolder()
        frmEzSave1 = New frmEzSave
        frmArchives1 = New frmArchives
        frmArchives1.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseFlights()
        ' Removes the Palm folder setting that one test writes, so it does not reach later tests.
        File.Delete(StartDir & "palmUser.CFG")
        Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ''' <summary>Picks a file the way a user does: opens the source kind with the dialog answered.</summary>
    Private Sub Open(ByVal kind As frmArchives.FileType, ByVal file As String)
        ' The dialog answer is in place only while SelectDecompFile runs and is removed as soon as
        ' the call returns.
        Using New FileDialogAnswer(file, "Open")
            frmArchives1.SelectDecompFile(kind)
        End Using
    End Sub

    Private Function Listed() As String()
        Return frmArchives1.lstFlights.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub OpeningFilesListsAndStoresEachFlightOnce()
        Open(frmArchives.FileType.DAT_CSV, DataFile("single.dat"))
        ' Each entry gives the flight, its duration in hours, the record interval and the start
        ' time in en-US format, with a trailing space.
        Assert.Equal({"Flt#101- 0.15 Hours @ 6 sec 3/15/2024 9:12:00 AM ", "Flt#102- 0.20 Hours @ 6 sec 3/16/2024 2:30:20 PM ",
                      "Flt#103- 0.07 Hours @ 6 sec 3/17/2024 4:05:00 PM "}, Listed())
        Open(frmArchives.FileType.DAT_CSV, DataFile("twin.dat"))
        ' Opening another file replaces the list, and twin.dat shows only its two flights.
        Assert.Equal(2, frmArchives1.lstFlights.Items.Count)
        ' Opening single.dat again from the working folder adds no rows: there are five in all,
        ' not eight.
        Open(frmArchives.FileType.DAT_CSV, WorkDir & "single.dat")
        Dim rows As DataTable = DbRows("SELECT Aircraft_Name, File_Name, File_Path, Flt_Num, Flt_Duration, Start_DateTime FROM FLTFILE " &
            "JOIN DATAFILE USING (Data_File_ID) JOIN AIRCRAFT USING (Aircraft_ID) ORDER BY Flt_File_ID")
        ' The format skips item 2, File_Path, which is checked separately below; the duration is
        ' stored as 0.2, not 0.20.
        Assert.Equal({"N12345 single.dat 101 0.15 2024-03-15 09:12", "N12345 single.dat 102 0.2 2024-03-16 14:30",
                      "N12345 single.dat 103 0.07 2024-03-17 16:05", "N760TW twin.dat 21 0.13 2024-06-10 07:30",
                      "N760TW twin.dat 22 0.11 2024-06-11 13:05"},
            rows.Rows.Cast(Of DataRow).Select(Function(r) String.Format(CultureInfo.InvariantCulture, "{0} {1} {3} {4} {5:yyyy-MM-dd HH:mm}", r.ItemArray)))
        Assert.All(rows.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(WorkDir.TrimEnd("/"c), r("File_Path")))
    End Sub

    <Fact>
    Public Sub LoadingFlightsOpensTheMainWindowLinkedToTheirRowsAndImportComesBack()
        Open(frmArchives.FileType.DAT_CSV, DataFile("single.dat"))
        ' Clear All followed by selecting entries 0 and 2 loads flights 101 and 103. Their row IDs
        ' are 1 and 3, and the grid holds 90 records of 101, 40 of 103 and one extra row.
        frmArchives1.btnClearAll.PerformClick()
        frmArchives1.lstFlights.SetSelected(0, True)
        frmArchives1.lstFlights.SetSelected(2, True)
        frmArchives1.CmdLoadFlight.PerformClick()
        Assert.True(AddFlight)
        Assert.Equal({1, 3}, Flt_File_ID_Arr)
        Assert.Equal(90 + 1 + 40, CType(RawData1.dgvCsvsheet.DataSource, DataTable).Rows.Count)
        Assert.True(MainForm.Visible AndAlso Graph1.Visible)
        ' Mono shows a copy of the menu bar while the graph is maximized; File must be usable in it.
        Dim bar As MainMenu = GetType(Form).GetProperty("ActiveMenu", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(MainForm)
        Assert.True(bar.MenuItems.Cast(Of MenuItem).First(Function(m) m.Text = MainForm.menuFile.Text).Enabled)

        ' Import from the main window's File menu brings frmArchives back and hides the main
        ' window.
        MainForm.menuFileImport.PerformClick()
        Assert.True(frmArchives1.Visible)
        Assert.False(MainForm.Visible)
    End Sub

    <Fact>
    Public Sub ADamagedFileOrRecordShowsItsErrorAndALoadedFlightGetsItsMeasuredDuration()
        Using w As New DialogWatcher
            ' A file with no header shows one error, lists nothing and stores no flight.
            Open(frmArchives.FileType.DAT_CSV, DataFile("damaged.dat"))
            Assert.Equal({"Missing File Header!"}, w.Seen)
            Assert.Empty(Listed())
            Assert.Equal(0, DbRows("SELECT * FROM FLTFILE").Rows.Count)

            Open(frmArchives.FileType.DAT_CSV, DataFile("badrec.dat"))
            ' Loading flight 8 stops at its bad record 20, and the stored duration is then
            ' replaced with the span of the records that were read.
            frmArchives1.CmdLoadFlight.PerformClick() ' flight 8, selected after listing
            Assert.Equal("Invalid Data Record - Flt #8 Rec #20", w.Seen.Last())
        End Using
        ' the rows read before the bad record span 0.03 h; the list said 0.11
        Assert.Equal(0.03, DbRows("SELECT Flt_Duration FROM FLTFILE WHERE Flt_Num = 8").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ACsvExportIsPlottedWithItsHeaderValues()
        Open(frmArchives.FileType.DAT_CSV, DataFile("export.csv"))
        ' A CSV export skips the list and opens straight into the plot. Its header fills the
        ' globals, and UBound 0 means exactly one flight is loaded.
        Assert.Equal("N12345", AircraftID)
        Assert.Equal({103, 0}, {FltID(0), UBound(Flt_File_ID_Arr)})
        Assert.Equal("3/17/2024 4:05:00 PM", FltDate(0) & " " & FltTime(0))
        Assert.Equal({"F", "GPH"}, {OATUnit(0), FFUnit(0)})
        Assert.Equal(40, CType(RawData1.dgvCsvsheet.DataSource, DataTable).Rows.Count)
    End Sub

    <Fact>
    Public Sub ACsvRowWithNoTimeIsPlottedInSecondsToo()
        Dim lines As String() = File.ReadAllLines(DataFile("export.csv"))
        ' Cutting the text before the first comma removes that row's time field; in seconds mode
        ' the last record's X must still be 234.
        lines(11) = lines(11).Substring(lines(11).IndexOf(","c)) ' record 4 loses its time
        File.WriteAllLines(WorkDir & "gap.csv", lines)
        Open(frmArchives.FileType.DAT_CSV, WorkDir & "gap.csv")
        MainForm.menuSeconds.PerformClick()
        Assert.Equal(234, Graph1.AxiPlotX1.Channel(0).DataX(39))
    End Sub

    <Fact>
    Public Sub APalmFileIsConvertedIntoTheAircraftFolder()
        ' The converted file lands in DataFolderDir under the aircraft's name with a .JPI
        ' extension, and that name is what gets stored.
        File.WriteAllText(StartDir & "palmUser.CFG", WorkDir) ' the folder the folder dialog saves
        Open(frmArchives.FileType.PDB, DataFile("single.pdb"))
        Assert.True(File.Exists(DataFolderDir & "N12345/single.JPI"))
        Assert.Equal(3, frmArchives1.lstFlights.Items.Count)
        Assert.Equal("single.JPI", DbRows("SELECT File_Name FROM DATAFILE").Rows(0)(0))
        ' one without the "$U," user header is refused as no Palm file
        File.WriteAllText(WorkDir & "other.pdb", "no user header")
        Using w As New DialogWatcher
            Open(frmArchives.FileType.PDB, WorkDir & "other.pdb")
            Assert.Equal({"Invalid PDB File!"}, w.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub AStickFileIsCopiedToTheAircraftFolderAndAnotherDownloadOfTheSameNameGetsANewName()
        Directory.CreateDirectory(WorkDir & "stick")
        Dim stick As String = WorkDir & "stick/R1.TELVERIA"
        File.Copy(DataFile("single.dat"), stick)
        Using w As New DialogWatcher
            w.Answers.Enqueue(DialogResult.Yes)
            ' Each stick import is confirmed with a Yes answer from the queue.
            Open(frmArchives.FileType.STICK, stick)
            ' the same name downloaded a minute later
            Dim bytes As Text.Encoding = Text.Encoding.GetEncoding(28591)
            ' Changing one header field makes the same file name a different download. The
            ' replacement keeps the length, so the copy's size can be compared with the source
            ' below.
            File.WriteAllBytes(stick, bytes.GetBytes(bytes.GetString(File.ReadAllBytes(stick)).Replace("T,3,20,24,10,5,0", "T,3,20,24,10,6,0")))
            w.Answers.Enqueue(DialogResult.Yes)
            Open(frmArchives.FileType.STICK, stick)
        End Using
        Assert.Equal(New FileInfo(stick).Length, New FileInfo(DataFolderDir & "N12345/R1.JPI").Length)
        ' The first download is stored under its own name and the second under a new name, R1.JPI.
        Assert.Equal({"R1.TELVERIA", "R1.JPI"}, DbRows("SELECT File_Name FROM DATAFILE").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    ''' <summary>Decodes a flight as the program opens it; gives its first record's value of a column by name.</summary>
    Private Function FirstRecord(ByVal name As String, ByVal flight As Integer) As Func(Of String, String)
        Dim d As New Decomp
        ' ScanFile must run before OpenFlight. The first ReadRecord returns the column names and
        ' the second returns the first data record.
        d.SelectFile(DataFile(name))
        d.ScanFile()
        d.OpenFlight(flight)
        Dim cols As String() = d.ReadRecord().Split(","c)
        Dim row As String() = d.ReadRecord().Split(","c)
        ' A column name that is not present gives index -1 and throws, so a misspelled column
        ' fails the test.
        Return Function(col) row(Array.IndexOf(cols, col))
    End Function

    <Theory>
    <InlineData("twin.dat", 21, 6)>
    <InlineData("t960.dat", 31, 9)>
    Public Sub TwinRightDifSpansAllRightCylinders(ByVal name As String, ByVal flight As Integer, ByVal cylinders As Integer)
        Dim value As Func(Of String, String) = FirstRecord(name, flight)
        Dim re As Integer() = Enumerable.Range(1, cylinders).Select(Function(i) CInt(value("RE" & i))).ToArray()
        ' RDIF must equal the spread between the highest and lowest right-engine EGTs over all RE1
        ' to REn, which is 6 for twin.dat and 9 for t960.dat.
        Assert.Equal(re.Max() - re.Min(), CInt(value("RDIF")))
    End Sub

    <Fact>
    Public Sub AFlightOpenedAfterTheScanStartsFromItsOwnHeaderPosition()
        Dim value As Func(Of String, String) = FirstRecord("t960.dat", 31) ' flight 32 has another start position
        Assert.Equal({"N42.15.63", "W072.18.42"}, {value("LAT"), value("LNG")})
    End Sub
End Class
