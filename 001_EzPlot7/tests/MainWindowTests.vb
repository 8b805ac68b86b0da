Imports System.Drawing
Imports System.Reflection

''' <summary>
''' The main window once a flight is loaded: graphs, data grid, cursors, moving average,
''' time format, Config Option, CSV export, Delete Data Row(s) and Flight Description, each reached
''' through frmMain's menus and toolbar as a user would after loading from the flight list.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>TestSupport.LoadFlights with no Y ranges kept from an earlier start, in a main window of a set size.</summary>
    Private Sub LoadFlights(ByVal name As String, ByVal ParamArray indexes As Integer())
        ' Tests the main window after a flight is loaded, through its menus, toolbar and graphs.
        ' This LoadFlights deletes Mlimit.CFG so the Y ranges start from their defaults, and it
        ' fixes the client size so pixel positions are repeatable. The helpers simulate mouse
        ' input by invoking the chart's protected mouse handlers at points worked out from its
        ' private PlotRect. OnForm handles the modal dialogs the program opens. Column reads one
        ' grid column as numbers, which the tests compare with what the graphs show.
        File.Delete(StartDir & "Mlimit.CFG")
        TestSupport.LoadFlights(name, indexes)
        ' The size is set after loading, once the main window exists.
        MainForm.ClientSize = New Size(1000, 800)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseFlights()
    End Sub

    ''' <summary>Runs act on the next shown form of type T (a modal dialog the program opens), once.</summary>
    Private Class OnForm(Of T As Form)
        Inherits FormWatcher
        Private ReadOnly act As Action(Of T)
        Public Sub New(ByVal act As Action(Of T))
            Me.act = act
        End Sub
        Protected Overrides Sub Look(ByVal f As Form)
            If TypeOf f Is T Then
                ' Looking stops before act runs, so a form that act itself opens, or the same one
                ' seen again, is not handled a second time.
                StopLooking()
                act(DirectCast(f, T))
            End If
        End Sub
    End Class

    Private Shared Sub ToolBarClick(ByVal index As Integer)
        ' The button is chosen by position: 2 is the option graph, 3 the data grid and 8 the
        ' export.
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MainForm.ToolBar1, {New ToolBarButtonClickEventArgs(MainForm.ToolBar1.Buttons(index))})
    End Sub

    ''' <summary>A user's left click on the plot area of a chart near record rec; returns the X value under the click.</summary>
    Private Shared Function ClickPlotAt(ByVal chart As AxiPlotLibrary.AxiPlotX, ByVal rec As Integer) As Double
        Dim p As Rectangle = CType(chart.GetType().GetMethod("PlotRect", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(chart, Nothing), Rectangle)
        Dim x As Double = If(ShowSeconds, RawData1.GetTimeS(rec), RawData1.GetTIME(rec))
        ' The record's X value is turned into a pixel inside the plot area at half its height.
        ' CInt rounds to a whole pixel, so the click can land slightly off the record.
        Dim at As New MouseEventArgs(MouseButtons.Left, 1, CInt(p.Left + chart.XAxis(0).PositionToPercent(x) * p.Width), p.Top + p.Height \ 2, 0)
        For Each m As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(chart, {at})
        Next
        ' Maps the rounded pixel back to an axis value, giving the X actually under the click
        ' rather than the record's own time.
        Return chart.XAxis(0).Min + (at.X - p.Left) / p.Width * chart.XAxis(0).Span
    End Function

    ''' <summary>A user's zoom box dragged on the plot area of a chart, corners given as fractions of its width and height.</summary>
    Private Shared Sub DragZoomBox(ByVal chart As AxiPlotLibrary.AxiPlotX, ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double)
        Dim p As Rectangle = CType(chart.GetType().GetMethod("PlotRect", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(chart, Nothing), Rectangle)
        ' Press, one move to the midpoint and release, each placed as a fraction of the plot area;
        ' for example 0.25 to 0.75 spans the middle half.
        For Each m In {("OnMouseDown", x0, y0), ("OnMouseMove", (x0 + x1) / 2, (y0 + y1) / 2), ("OnMouseUp", x1, y1)}
            GetType(Control).GetMethod(m.Item1, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(chart, {New MouseEventArgs(MouseButtons.Left, 1, CInt(p.Left + p.Width * m.Item2), CInt(p.Top + p.Height * m.Item3), 0)})
        Next
    End Sub

    Private Shared Function Names(ByVal chart As AxiPlotLibrary.AxiPlotX) As String
        ' Only visible channels are named, in channel order.
        Return String.Join(" ", Enumerable.Range(0, chart.ChannelCount).Select(Function(i) chart.Channel(i)).Where(Function(c) c.Visible).Select(Function(c) c.Name))
    End Function

    Private Shared Function Column(ByVal name As String) As Double()
        ' Val turns each cell into a Double, and text that is not numeric becomes 0.
        Return CType(RawData1.dgvCsvsheet.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) Val(r(name))).ToArray()
    End Function

    <Fact>
    Public Sub MainGraphShowsCylindersPeakAndMarkAndTheToolbarSwitchesViews()
        LoadFlights("single.dat", 0)
        Assert.Equal("E1 E2 E3 E4 E5 E6 C1 C2 C3 C4 C5 C6 MARK", Names(Graph1.AxiPlotX1))
        ' The peak line must sit at the highest value reached by any of E1 to E6.
        Dim peak As Double = {"E1", "E2", "E3", "E4", "E5", "E6"}.Max(Function(c) Column(c).Max())
        Assert.Equal(peak, Graph1.AxiPlotX1.Limit(0).Line1Position)
        ToolBarClick(2)
        Assert.True(OptionGraph1.Visible AndAlso OptionGraph1.WindowState = FormWindowState.Maximized AndAlso Not Graph1.Visible)
        ToolBarClick(3)
        Assert.True(RawData1.Visible AndAlso Not OptionGraph1.Visible)
        Assert.Equal(Column("E1").Length, RawData1.dgvCsvsheet.Rows.Count)
    End Sub

    <Fact>
    Public Sub TwinRightGraphShowsItsEngineOnceMarkedAndFollowsTheTimeFormat()
        LoadFlights("twin.dat", 0)
        Assert.Equal("RE1 RE2 RE3 RE4 RE5 RE6 RC1 RC2 RC3 RC4 RC5 RC6 MARK", Names(RightGraph1.AxiPlotX1))
        MainForm.menuSeconds.PerformClick()
        Assert.Equal({"SECONDS", "SECONDS", "SECONDS"}, {Graph1, RightGraph1, OptionGraph1}.Select(Function(g) CType(g.Controls("AxiPlotX1"), AxiPlotLibrary.AxiPlotX).XAxis(0).Title))
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub AClickOnAGraphSelectsItsRowAndMovesEveryCursor(ByVal seconds As Boolean)
        LoadFlights("single.dat", 0)
        If seconds Then MainForm.menuSeconds.PerformClick()
        MainForm.menuSingleDataMain.PerformClick()
        Dim clicked As Double = ClickPlotAt(Graph1.AxiPlotX1, 60)
        ' the row is the first record at or after the clicked time
        Dim row As Integer = Enumerable.Range(0, 90).First(Function(i) If(seconds, RawData1.GetTimeS(i), RawData1.GetTIME(i)) >= clicked)
        Assert.InRange(row, 60, 61)
        Assert.Equal(row, RawData1.dgvCsvsheet.CurrentRow.Index)
        Assert.True(RawData1.dgvCsvsheet.Rows(row).Selected)
        Assert.Equal(Graph1.AxiPlotX1.DataCursor(0).Pointer1Position, OptionGraph1.AxiPlotX1.DataCursor(0).Pointer1Position, 6)
        Dim x As Double = If(seconds, RawData1.GetTimeS(row), RawData1.GetTIME(row))
        Assert.Equal(Graph1.AxiPlotX1.XAxis(0).PositionToPercent(x) * 100, Graph1.AxiPlotX1.DataCursor(0).Pointer1Position, 6)
        Dim last As Double = If(seconds, RawData1.GetTimeS(89), RawData1.GetTIME(89))
        ' A value past the last record matches no row, and the method then returns 0.
        Assert.Equal(0, RawData1.highlightCsvsheetByvalue(last + 1)) ' past the last record: no row, so row 0
    End Sub

    <Fact>
    Public Sub FivePointMovingAverageOnTheOptionGraph()
        LoadFlights("single.dat", 0)
        ' Checking trace 0 makes E1 channel 0 of the option graph.
        OptionCfg.S_TraceCfg(0).checked = True
        ToolBarClick(2)
        Using New OnForm(Of frmMAverageSelect)(Sub(f)
                                                    f.opt5Points.Checked = True
                                                    f.cmdOK.PerformClick()
                                                End Sub)
            OptionGraph1.btMove.PerformClick()
        End Using
        Dim e1 As Double() = Column("E1")
        Assert.Contains("( 5 Points Moving Average )", OptionGraph1.AxiPlotX1.TitleText)
        ' Point 4 is the first one with five values behind it, and it must equal the rounded mean
        ' of the first five E1 values.
        Assert.Equal(Math.Round(e1.Take(5).Average()), OptionGraph1.AxiPlotX1.Channel(0).DataY(4))
    End Sub

    <Fact>
    Public Sub ZoomBoxSurvivesAReplotAndZoomBackRestoresTheYRangesKeptForTheNextStart()
        LoadFlights("single.dat", 0)
        Dim chart As AxiPlotLibrary.AxiPlotX = Graph1.AxiPlotX1
        DragZoomBox(chart, 0.25, 0.1, 0.75, 0.6)
        Dim zoomedX As Double = chart.XAxis(0).Min
        ' A zoom box saves its Y ranges to Mlimit.CFG, so the file no longer holds the defaults.
        Assert.NotEqual("800:1000:200:350", File.ReadAllText(StartDir & "Mlimit.CFG").Trim())
        Using New OnForm(Of frmMAverageSelect)(Sub(f) f.cmdOK.PerformClick())
            Graph1.btMove.PerformClick()
        End Using
        ' A replot through the moving-average dialog keeps the zoomed X range.
        Assert.Equal(zoomedX, chart.XAxis(0).Min)
        Graph1.btZoomBack.PerformClick()
        Assert.Equal({800.0, 1000.0}, {chart.YAxis(0).Min, chart.YAxis(0).Span})
        ' Zoom back restores the default ranges and writes them back to the file.
        Assert.Equal("800:1000:200:350", File.ReadAllText(StartDir & "Mlimit.CFG").Trim())
    End Sub

    <Fact>
    Public Sub MoreZoomBoxesThanZoomBackKeepsAreTakenAndZoomBackEndsAtTheFullView()
        LoadFlights("single.dat", 0)
        Dim zoomAndBack = Sub(chart As AxiPlotLibrary.AxiPlotX, zoomBack As Button)
                              Dim fullX As Double = chart.XAxis(0).Min
                              ' 52 zoom boxes are taken to go beyond the zoom-back history, and 52
                              ' zoom backs must still end at the full view on each graph.
                              For n As Integer = 1 To 52
                                  DragZoomBox(chart, 0.05, 0.05, 0.95, 0.95)
                              Next
                              Assert.NotEqual(fullX, chart.XAxis(0).Min)
                              For n As Integer = 1 To 52
                                  zoomBack.PerformClick()
                              Next
                              Assert.Equal(fullX, chart.XAxis(0).Min)
                          End Sub
        zoomAndBack(Graph1.AxiPlotX1, Graph1.btZoomBack)
        ToolBarClick(2)
        zoomAndBack(OptionGraph1.AxiPlotX1, OptionGraph1.btZoomBack)
    End Sub

    <Fact>
    Public Sub AnEmptyYRangeFileGivesTheDefaultRanges()
        ' An empty file yields the defaults and is then rewritten with them.
        File.WriteAllText(StartDir & "Mlimit.CFG", "")
        TestSupport.LoadFlights("single.dat", 0)
        Assert.Equal({800.0, 1000.0}, {Graph1.AxiPlotX1.YAxis(0).Min, Graph1.AxiPlotX1.YAxis(0).Span})
        Assert.Equal("800:1000:200:350", File.ReadAllText(StartDir & "Mlimit.CFG").Trim())
    End Sub

    <Fact>
    Public Sub ConfigOptionOkReplotsSavesAndTheChoiceIsBackAfterARestart()
        LoadFlights("twin.dat", 0)
        Dim channels As Integer = OptionGraph1.AxiPlotX1.ChannelCount
        Using New OnForm(Of frmOptionConfig)(Sub(f)
                                                  f.cbRE1.Checked = True
                                                  f.tLineWidth.Value = 2
                                                  f.btnOK.PerformClick()
                                              End Sub)
            MainForm.MenuViewConfig.PerformClick()
        End Using
        Assert.True(MainForm.Enabled AndAlso Graph1.Enabled AndAlso OptionGraph1.Enabled)
        ' The config change leaves the number of channels the same and only changes which ones are
        ' visible, with RE1 now first, and their line width.
        Assert.Equal(channels, OptionGraph1.AxiPlotX1.ChannelCount)
        Assert.Equal("RE1", Names(OptionGraph1.AxiPlotX1).Split(" "c)(0))
        Assert.Equal(2, OptionGraph1.AxiPlotX1.Channel(42).TraceLineWidth)
        EZP.Load() ' a new start reads Preferences.xml
        ' A new form loading after the preferences are reloaded must show the saved choices.
        Dim again As New frmOptionConfig
        again.loadOption()
        Assert.True(again.cbRE1.Checked)
        Assert.Equal(2, again.tLineWidth.Value)
    End Sub

    <Fact>
    Public Sub ExportWritesTheGridToCsvAndTheFolderIsBackAfterARestart()
        LoadFlights("single.dat", 2)
        Dim target As String = WorkDir & "out/Flt103.csv"
        Directory.CreateDirectory(WorkDir & "out")
        Using w As New DialogWatcher, s As New FileDialogAnswer(target, "Save")
            ToolBarClick(8)
            Assert.Contains("Flight data exported to '" & target & "'", w.Seen)
        End Using
        Dim lines As String() = File.ReadAllLines(target)
        ' The file has one header line plus one line per grid row. Each data line starts with its
        ' index and the grid's TIME cell.
        Assert.Equal(RawData1.dgvCsvsheet.Rows.Count + 1, lines.Length)
        Assert.StartsWith("INDEX,TIME,E1,", lines(0))
        Assert.StartsWith("0," & RawData1.dgvCsvsheet.Rows(0).Cells(1).Value & ",", lines(1))
        EZP.Load()
        Assert.Equal(WorkDir & "out", EZP.Prefs.ExportDir)
    End Sub

    <Fact>
    Public Sub DeleteDataRowsReparsesTheGridAndTheGraphs()
        LoadFlights("single.dat", 0, 1)
        Dim rows As Integer = RawData1.dgvCsvsheet.Rows.Count
        ' GetStarIndexArr(0) is the grid row where the second loaded flight starts.
        Dim second As Integer = RawData1.GetStarIndexArr(0)
        Dim e1 As Double() = Column("E1")
        MainForm.MenuDeleteData.PerformClick()
        Dim edit As frmEditData = Application.OpenForms.OfType(Of frmEditData).First()
        ' The indexes are given high first, and the message still reads 0 to 9, so ten rows go.
        edit.Idx1.Value = 9
        edit.Idx2.Value = 0
        Using w As New DialogWatcher
            w.Answers.Enqueue(DialogResult.Yes)
            edit.btOK.PerformClick()
            Assert.Equal({"Index 0 to Index 9 data will be deleted."}, w.Seen)
        End Using
        Assert.Equal(rows - 10, RawData1.dgvCsvsheet.Rows.Count)
        Assert.Equal(second - 10, RawData1.GetStarIndexArr(0))
        ' The second flight's start and the first graph point both move back by those ten rows.
        Assert.Equal(e1(10), Graph1.AxiPlotX1.Channel(0).DataY(0))
    End Sub

    <Fact>
    Public Sub FlightDescriptionListsTheLoadedFlights()
        LoadFlights("single.dat", 0, 2)
        Dim seen As String = ""
        Using New OnForm(Of frmFltDescript)(Sub(f)
                                                 ' Records aircraft, cylinder count and listed
                                                 ' flights before Button1 closes the dialog.
                                                 seen = f.txtAircraft.Text & " " & f.lblCyl.Text & " " & String.Join(",", f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text.Trim()))
                                                 f.Button1.PerformClick()
                                             End Sub)
            MainForm.menuViewDescript.PerformClick()
        End Using
        ' Indexes 0 and 2 of single.dat are flights 101 and 103 of the six-cylinder N12345.
        Assert.Equal("N12345 6 101,103", seen)
    End Sub
End Class
