Imports System.Drawing
Imports System.Reflection

''' <summary>
''' File > Print: a flight is loaded as from the command line, a view is opened from the
''' menus, and File > Print captures it from the screen into the preview. The tests need no printer.
''' </summary>
Public Class PrintTests
    Implements IDisposable

    ' No print server for this process, if nothing has looked for printers yet (Mono looks once).
    Shared Sub New()
        Environment.SetEnvironmentVariable("CUPS_SERVER", "/nonexistent/cups.sock")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseFlights()
    End Sub

    ''' <summary>File > Print; while the preview is up, keeps a copy of its picture and clicks a toolbar button.</summary>
    Private Shared Function PrintAndClick(ByVal button As Func(Of frmPreview, ToolBarButton)) As Bitmap
        Dim shown As Bitmap = Nothing
        Using closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        For Each pv As frmPreview In Application.OpenForms.OfType(Of frmPreview)().ToList()
                                            closer.Stop()
                                            shown = New Bitmap(pv.picPreview.Image)
                                            GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pv.ToolBar1, {New ToolBarButtonClickEventArgs(button(pv))})
                                        Next
                                    End Sub
            closer.Start()
            ' The capture reads the screen; new windows cascade, so after many tests this one is put back on it.
            MainForm.Location = Point.Empty
            MainForm.menuFilePrint.PerformClick()
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub PrintPreviewsTheDataViewAsOnScreenAndCancelGivesItsBorderBack()
        LoadFlights("single.dat", 0)
        MainForm.menuSingleData.PerformClick()
        Assert.True(MainForm.menuFilePrint.Enabled)
        Dim shown As Bitmap = PrintAndClick(Function(pv) pv.tbCancel)
        ' The whole borderless view: where the grid's first column header is, the picture is its teal.
        Dim grid As DataGridView = RawData1.dgvCsvsheet
        Assert.Equal(RawData1.Size, shown.Size)
        Assert.Equal(Color.Teal.ToArgb(), shown.GetPixel(grid.Left + grid.Columns(0).Width - 6, grid.Top + 5).ToArgb())
        Assert.Empty(Application.OpenForms.OfType(Of frmPreview)())
        Assert.Equal(FormBorderStyle.Sizable, RawData1.FormBorderStyle)
    End Sub

    <Fact>
    Public Sub PrintWithNoPrinterTellsTheUserAndTheProgramGoesOn()
        LoadFlights("single.dat", 0)
        MainForm.menuSingleSummary.PerformClick()
        Using w As New DialogWatcher
            Assert.NotNull(PrintAndClick(Function(pv) pv.tbPrint))
            ' Where a printer was found after all (another test class looked first), it printed silently.
            Assert.Equal(If(Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0, {"No printers are installed."}, {}), w.Seen.ToArray())
        End Using
        Assert.Empty(Application.OpenForms.OfType(Of frmPreview)())
        Assert.Equal(FormBorderStyle.Sizable, Summary1.FormBorderStyle)
    End Sub
End Class
