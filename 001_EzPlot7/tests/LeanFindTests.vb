''' <summary>
''' Lean find: flight 102 of single.dat is loaded as from the command line, Data >
''' "Analyze Lean Find Data" opens frmLFData, the plot is zoomed to the leaning sweep (records 40-85)
''' and Analyze is clicked. The sweep's EGTs peak in the order 3,1,6,2,4,5, fuel flow 13.0 at the
''' first peak and 11.0 at the last.
''' </summary>
Public Class LeanFindTests
    Implements IDisposable

    Private lf As frmLFData

    Private Sub OpenLeanFind(Optional ByVal seconds As Boolean = False, Optional ByVal restart As Boolean = False)
        If restart Then
            LoadFlightsKeepingTheProgramFolder("single.dat", 1)
        Else
            LoadFlights("single.dat", 1)
        End If
        If seconds Then MainForm.menuSeconds.PerformClick()
        MainForm.mnuLFData.PerformClick()
        lf = MainForm.MdiChildren.OfType(Of frmLFData)().Single()
    End Sub

    ''' <summary>What the zoom box leaves: the X axis spanning records first to last.</summary>
    Private Sub Zoom(ByVal first As Integer, ByVal last As Integer)
        Dim x As Func(Of Integer, Double) = Function(i) If(ShowSeconds, RawData1.GetTimeS(i), RawData1.GetTIME(i))
        lf.AxiPlotX1.get_XAxis(0).Min = x(first)
        lf.AxiPlotX1.get_XAxis(0).Span = x(last) - x(first)
    End Sub

    ''' <summary>Closes the flight the way File > Import does, so the next test builds a new window.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseFlights()
        frmEzSave1?.Dispose() ' closing the flight list shows the start menu
        ShowSeconds = False
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub AnalyzeReportsPeakOrderSpreadAndTheRecordsAroundThePeaks(ByVal seconds As Boolean)
        Using w As New DialogWatcher
            OpenLeanFind(seconds)
            Zoom(40, 85)
            lf.btnCalc.PerformClick()
            Assert.Empty(w.Seen)
        End Using
        Assert.Equal("3,1,6,2,4,5", lf.tbPeakOrder.Text)
        Assert.Equal("2.0 GPH", lf.tbSpread.Text)
        Dim sheet As OWC.Worksheet = lf.LF_Data.ActiveSheet
        Assert.Equal("3,1,6,2,4,5", sheet.Range("N6").Value)
        Assert.Equal("2.0 GPH", sheet.Range("N7").Value)
        ' eight header rows, the column titles, then record 42 (first peak 52 less 10) onwards
        Assert.Equal("Time FF E1 C1", String.Join(" ", {"A9", "B9", "C9", "D9"}.Select(Function(a) sheet.Range(a).Value)))
        Assert.Equal("03/16/24 14:34:32", sheet.Range("A10").Value)
        Assert.Equal(14.0, CDbl(sheet.Range("B10").Value))
        Assert.Equal("03/16/24 14:35:32", sheet.Range("A20").Value) ' record 52: E3 at its peak
        Assert.Equal(1451.0, CDbl(sheet.Range("G20").Value))
    End Sub

    <Fact>
    Public Sub ExportWritesTheReportAndTheHeaderFieldsComeBackAfterARestart()
        Dim target As String
        Using w As New DialogWatcher
            OpenLeanFind()
            Zoom(40, 85)
            lf.btnCalc.PerformClick()
            lf.tbCustName.Text = "Jane Pilot"
            lf.tbACType.Text = "Bonanza A36"
            target = WorkDir & "Flt102_LF.xls"
            Using New FileDialogAnswer(target, "Save")
                lf.btnExport.PerformClick()
            End Using
            Assert.Equal({"Flight data exported to '" & target & "'"}, w.Seen)
        End Using
        Dim lines() As String = File.ReadAllLines(target)
        Assert.Equal("Owner Name:", lines(2).Split(vbTab)(0))
        Assert.Equal("Jane Pilot", lines(2).Split(vbTab)(2))
        Assert.Equal("EGT Peak Order:", lines(5).Split(vbTab)(10))
        Assert.Equal("3,1,6,2,4,5", lines(5).Split(vbTab)(13))
        Assert.StartsWith("03/16/24 14:34:32" & vbTab & "14" & vbTab, lines(9))

        Dispose()
        EZP.Load() ' a new start reads Preferences.xml
        Using New DialogWatcher
            OpenLeanFind(restart:=True)
            Zoom(40, 85)
            lf.btnCalc.PerformClick()
        End Using
        Assert.Equal("Jane Pilot", lf.tbCustName.Text)
        Assert.Equal("Bonanza A36", lf.tbACType.Text)
        Assert.Equal("Jane Pilot", lf.LF_Data.ActiveSheet.Range("C3").Value)
    End Sub

    <Fact>
    Public Sub AZoomOfTwoRecordsIsTooLittleData()
        Using w As New DialogWatcher
            OpenLeanFind()
            Zoom(50, 52)
            lf.btnCalc.PerformClick()
            Assert.Equal({"Too little data available.  Report aborted!"}, w.Seen)
        End Using
        Assert.Equal("", lf.tbPeakOrder.Text)
        Assert.False(lf.LF_Data.Visible)
    End Sub
End Class
