' Builds per-cylinder summary output on Office Web Components spreadsheet and chart controls. The
' CreateCylNDelta routines read row 3 of a summary sheet, average its EGT and CHT blocks, and
' write each cylinder's percentage deviation from that average into a deltas sheet whose headings
' and styling FillDelta sets. SummaryPlot copies rows 4 to 6 of the columns those routines treat
' as CHT into a second spreadsheet and binds a two-series chart to it. It picks column spans from
' RawData1.Cyl_Num and second-axis limits from NewDecomp, PlotCSV and EngUnit. The private helpers
' look up a data column by title, or reduce an array to its average, maximum or minimum while
' skipping NULL_VALUE entries.
Namespace EzPlot7._9
Friend Module ModSummary

    ''' <summary>
    ''' Module-level references to the summary forms; as module fields they are shared by every
    ''' caller and live as long as the program.
    ''' </summary>
    Public Summary1 As FormSummary
    Public SummaryTwin1 As FormSummaryTwin

    ''' <summary>
    ''' Whole-degree limits for Fahrenheit readings; each one has a Celsius counterpart in the block
    ''' below.
    ''' </summary>
    Private Const EGTLIMITF As Integer = 1650
    Private Const CHTLIMITF As Integer = 450
    Private Const OILLIMITF As Integer = 230
    Private Const DIFLIMITF As Integer = 300
    ''' <summary>
    ''' The only negative limit; converting gives (-60 - 32) * 5 / 9 = -51.1, which rounds to the
    ''' -51 used for CLDLIMITC.
    ''' </summary>
    Private Const CLDLIMITF As Integer = -60
    ''' <summary>
    ''' The CHT pair 450/150 equals the literals SummaryPlot assigns to its second axis when EngUnit
    ''' is "F", so a change here is not picked up there automatically.
    ''' </summary>
    Private Const CHTLOWF As Integer = 150

    ''' <summary>
    ''' Each C constant is its F counterpart converted by (F - 32) * 5 / 9 and rounded, e.g. 1650
    ''' gives 898.9 and becomes 899, and 150 gives 65.6 and becomes 66; keep both sets in step when
    ''' one is edited.
    ''' </summary>
    Private Const EGTLIMITC As Integer = 899
    Private Const CHTLIMITC As Integer = 232
    Private Const OILLIMITC As Integer = 110
    Private Const DIFLIMITC As Integer = 149
    Private Const CLDLIMITC As Integer = -51
    ''' <summary>
    ''' The CHT pair 232/66 equals the literals SummaryPlot uses when EngUnit is not "F".
    ''' </summary>
    Private Const CHTLOWC As Integer = 66

    ''' <summary>
    ''' Lays out the heading row and column A of the deltas sheet. It writes only row 1 plus
    ''' styling, leaving rows 3 and below for a CreateCylNDelta routine. delsheet is passed ByRef,
    ''' but only its ActiveSheet is changed; the reference itself is never reassigned.
    ''' </summary>
    Public Sub FillDelta(ByRef delsheet As AxOWC.AxSpreadsheet)

        ' Protection must be off before any value or format is written, and it is turned back on
        ' as the last step. No error handling wraps the body, so an exception part way through
        ' leaves the sheet unprotected.
        delsheet.ActiveSheet.Protection.Enabled = False

        ' Row 1 holds the title in A and the column headings in B and C. The delta routines put
        ' EGT results under B and CHT results under C.
        delsheet.ActiveSheet.Range("A1").Value = "Deltas:"

        delsheet.ActiveSheet.Range("B1").Value = "EGT"
        delsheet.ActiveSheet.Range("C1").Value = "CHT"

        ' Bolding whole row 1 and whole column A also covers the row labels that the delta
        ' routines write later into column A. This works because the formatting belongs to the row
        ' and column, not to cells that already have text.
        delsheet.ActiveSheet.Range("A1").EntireRow.Font.Bold = True
        delsheet.ActiveSheet.Range("A1").EntireColumn.Font.Bold = True

        ' Column A is set wider than B and C to hold labels up to "DELTA CYL 9".
        delsheet.ActiveSheet.Range("A1").ColumnWidth = 90
        delsheet.ActiveSheet.Range("B1").ColumnWidth = 64
        delsheet.ActiveSheet.Range("C1").ColumnWidth = 64

        ' The A1:C15 block reaches past row 13, the deepest row written for nine cylinders. Font
        ' size and alignment set here therefore also apply to values written after this routine.
        delsheet.ActiveSheet.Range("A1", "C15").Font.Size = 8

        delsheet.ActiveSheet.Range("A1", "C15").VAlignment = _
                                    OWC.SheetVAlignEnum.ssVAlignTop
        delsheet.ActiveSheet.Range("A1", "C15").HAlignment = _
                                    OWC.SheetHAlignEnum.ssHAlignLeft

        ' Panes are frozen relative to A2, the first cell under the heading row. The mode is a raw
        ' integer cast to SheetFreezePanesEnum, because the parameter is typed as that enum.
        delsheet.ActiveSheet.Range("a2").FreezePanes( _
            CType(4, OWC.SheetFreezePanesEnum))

        ' Closes the edit window opened at the top; every later writer has to disable protection
        ' again, as each CreateCylNDelta routine does.
        delsheet.ActiveSheet.Protection.Enabled = True

    End Sub

    Public Sub CreateCyl4Delta(ByRef delsheet As AxOWC.AxSpreadsheet, _
                               ByVal sumsheet As AxOWC.AxSpreadsheet)

        ' The cell writes below need protection off; it is restored at the end of the routine.
        delsheet.ActiveSheet.Protection.Enabled = False

        ' Row 3 carries the averages and row 4 stays empty, so cylinder n lands on row n + 4.
        delsheet.ActiveSheet.Range("A3").Value = "AVERAGE"

        delsheet.ActiveSheet.Range("A5").Value = "DELTA CYL 1"
        delsheet.ActiveSheet.Range("A6").Value = "DELTA CYL 2"
        delsheet.ActiveSheet.Range("A7").Value = "DELTA CYL 3"
        delsheet.ActiveSheet.Range("A8").Value = "DELTA CYL 4"

        '****    calculations of average delta egt    ****

        delsheet.ActiveSheet.Range("B3").Value = _
                                        (sumsheet.ActiveSheet.Range("B3").Value + _
                                         sumsheet.ActiveSheet.Range("C3").Value + _
                                         sumsheet.ActiveSheet.Range("D3").Value + _
                                         sumsheet.ActiveSheet.Range("E3").Value) / 4

        ' B3 now holds (B3 + C3 + D3 + E3) / 4 from sumsheet; e.g. 1300, 1350, 1400 and 1350 give
        ' 1350. The deltas below read this cell back instead of recomputing the sum, so it must be
        ' written before them. The "#.##" format changes only the display, not the stored value
        ' the deltas use.
        delsheet.ActiveSheet.Range("B3").NumberFormat = "#.##"

        '   delta cyl  1

        delsheet.ActiveSheet.Range("B5").Value = _
                                        (sumsheet.ActiveSheet.Range("B3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 1 as a fraction of the average: with the numbers above, (1300 - 1350) / 1350 ≈
        ' -0.037, which the percent format multiplies by 100 and shows as about -3.7 %. An average
        ' of zero would leave every delta in this column dividing by zero.
        delsheet.ActiveSheet.Range("B5").NumberFormat = "0.# %"

        '   delta cyl  2

        delsheet.ActiveSheet.Range("B6").Value = _
                                        (sumsheet.ActiveSheet.Range("C3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 2 reads sumsheet C3; in the example (1350 - 1350) / 1350 = 0, a zero delta.
        delsheet.ActiveSheet.Range("B6").NumberFormat = "0.# %"

        '   delta cyl  3

        delsheet.ActiveSheet.Range("B7").Value = _
                                        (sumsheet.ActiveSheet.Range("D3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 3 reads D3: (1400 - 1350) / 1350 ≈ 0.037, about +3.7 %. Above-average cylinders
        ' show positive and below-average ones negative.
        delsheet.ActiveSheet.Range("B7").NumberFormat = "0.# %"

        '   delta cyl  4

        delsheet.ActiveSheet.Range("B8").Value = _
                                        (sumsheet.ActiveSheet.Range("E3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 4 reads E3, the last EGT column. Because each delta is measured from the mean
        ' of the same four values, the four deltas sum to zero apart from rounding.
        delsheet.ActiveSheet.Range("B8").NumberFormat = "0.# %"

        '****    calculations of average delta cht    ****

        delsheet.ActiveSheet.Range("C3").Value = _
                                        (sumsheet.ActiveSheet.Range("F3").Value + _
                                         sumsheet.ActiveSheet.Range("G3").Value + _
                                         sumsheet.ActiveSheet.Range("H3").Value + _
                                         sumsheet.ActiveSheet.Range("I3").Value) / 4

        ' The CHT average uses F to I, the four columns right after the EGT block, and its result
        ' in C3 drives the CHT deltas below. E.g. 380, 400, 420 and 400 average to 400.
        delsheet.ActiveSheet.Range("C3").NumberFormat = "#.##"

        '   delta cyl  1

        delsheet.ActiveSheet.Range("C5").Value = _
                                        (sumsheet.ActiveSheet.Range("F3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Same formula as column B but against C3: (F3 - C3) / C3. With the example, (380 - 400) /
        ' 400 = -0.05, about -5 %.
        delsheet.ActiveSheet.Range("C5").NumberFormat = "0.# %"

        '   delta cyl  2

        delsheet.ActiveSheet.Range("C6").Value = _
                                        (sumsheet.ActiveSheet.Range("G3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 2 CHT from G3; (400 - 400) / 400 = 0 in the example.
        delsheet.ActiveSheet.Range("C6").NumberFormat = "0.# %"

        '   delta cyl  3

        delsheet.ActiveSheet.Range("C7").Value = _
                                        (sumsheet.ActiveSheet.Range("H3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 3 CHT from H3; (420 - 400) / 400 = 0.05 in the example.
        delsheet.ActiveSheet.Range("C7").NumberFormat = "0.# %"

        '   delta cyl  4

        delsheet.ActiveSheet.Range("C8").Value = _
                                        (sumsheet.ActiveSheet.Range("I3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 4 CHT from I3, the last source column this routine reads; the protection switch
        ' that follows closes the edit window.
        delsheet.ActiveSheet.Range("C8").NumberFormat = "0.# %"

        '****    calculations finished    ****

        delsheet.ActiveSheet.Protection.Enabled = True

    End Sub

    ''' <summary>
    ''' Six-cylinder form of the same layout: EGT in sumsheet B3 to G3, CHT in H3 to M3, sums
    ''' divided by 6, and deltas written to rows 5 to 10. The CHT block starts one column after the
    ''' last EGT column, so its start shifts with the cylinder count. SummaryPlot's H:M copy for six
    ''' cylinders follows the same placement.
    ''' </summary>
    Public Sub CreateCyl6Delta(ByRef delsheet As AxOWC.AxSpreadsheet, _
                               ByVal sumsheet As AxOWC.AxSpreadsheet)

        ' Protection is off for all writes here and is re-enabled only after the last CHT delta.
        delsheet.ActiveSheet.Protection.Enabled = False
        delsheet.ActiveSheet.Range("A3").Value = "AVERAGE"

        ' Labels run from row 5 to row 10, one per cylinder.
        delsheet.ActiveSheet.Range("A5").Value = "DELTA CYL 1"
        delsheet.ActiveSheet.Range("A6").Value = "DELTA CYL 2"
        delsheet.ActiveSheet.Range("A7").Value = "DELTA CYL 3"
        delsheet.ActiveSheet.Range("A8").Value = "DELTA CYL 4"
        delsheet.ActiveSheet.Range("A9").Value = "DELTA CYL 5"
        delsheet.ActiveSheet.Range("A10").Value = "DELTA CYL 6"

        '****    calculations of average delta egt    ****

        delsheet.ActiveSheet.Range("B3").Value = _
                                        (sumsheet.ActiveSheet.Range("B3").Value + _
                                         sumsheet.ActiveSheet.Range("C3").Value + _
                                         sumsheet.ActiveSheet.Range("D3").Value + _
                                         sumsheet.ActiveSheet.Range("E3").Value + _
                                         sumsheet.ActiveSheet.Range("F3").Value + _
                                         sumsheet.ActiveSheet.Range("G3").Value) / 6

        ' Average of six EGT cells; e.g. 1300, 1320, 1340, 1360, 1380 and 1400 sum to 8100 and
        ' give 1350 in B3.
        delsheet.ActiveSheet.Range("B3").NumberFormat = "#.##"

        '   delta cyl  1

        delsheet.ActiveSheet.Range("B5").Value = _
                                        (sumsheet.ActiveSheet.Range("B3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 1: (1300 - 1350) / 1350 ≈ -0.037.
        delsheet.ActiveSheet.Range("B5").NumberFormat = "0.# %"

        '   delta cyl  2

        delsheet.ActiveSheet.Range("B6").Value = _
                                        (sumsheet.ActiveSheet.Range("C3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 2 from C3: (1320 - 1350) / 1350 ≈ -0.022.
        delsheet.ActiveSheet.Range("B6").NumberFormat = "0.# %"

        '   delta cyl  3

        delsheet.ActiveSheet.Range("B7").Value = _
                                        (sumsheet.ActiveSheet.Range("D3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 3 from D3: (1340 - 1350) / 1350 ≈ -0.007, shown as roughly -0.7 %.
        delsheet.ActiveSheet.Range("B7").NumberFormat = "0.# %"

        '   delta cyl  4

        delsheet.ActiveSheet.Range("B8").Value = _
                                        (sumsheet.ActiveSheet.Range("E3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 4 from E3: (1360 - 1350) / 1350 ≈ +0.007.
        delsheet.ActiveSheet.Range("B8").NumberFormat = "0.# %"

        '   delta cyl  5

        delsheet.ActiveSheet.Range("B9").Value = _
                                        (sumsheet.ActiveSheet.Range("F3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 5 from F3. In the four-cylinder layout that column belonged to the CHT block,
        ' so each routine's column mapping is its own.
        delsheet.ActiveSheet.Range("B9").NumberFormat = "0.# %"

        '   delta cyl 6

        delsheet.ActiveSheet.Range("B10").Value = _
                                        (sumsheet.ActiveSheet.Range("G3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 6 from G3, the last EGT column: (1400 - 1350) / 1350 ≈ +0.037, mirroring
        ' cylinder 1 in the example.
        delsheet.ActiveSheet.Range("B10").NumberFormat = "0.# %"

        '****    calculations of average delta cht    ****

        delsheet.ActiveSheet.Range("C3").Value = _
                                        (sumsheet.ActiveSheet.Range("H3").Value + _
                                         sumsheet.ActiveSheet.Range("I3").Value + _
                                         sumsheet.ActiveSheet.Range("J3").Value + _
                                         sumsheet.ActiveSheet.Range("K3").Value + _
                                         sumsheet.ActiveSheet.Range("L3").Value + _
                                         sumsheet.ActiveSheet.Range("M3").Value) / 6

        ' CHT average over H3 to M3 divided by 6, stored in C3 and read back by each CHT delta.
        delsheet.ActiveSheet.Range("C3").NumberFormat = "#.##"

        '   delta cyl  1

        delsheet.ActiveSheet.Range("C5").Value = _
                                        (sumsheet.ActiveSheet.Range("H3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 1 CHT from H3, the first CHT column for six cylinders.
        delsheet.ActiveSheet.Range("C5").NumberFormat = "0.# %"

        '   delta cyl  2

        delsheet.ActiveSheet.Range("C6").Value = _
                                        (sumsheet.ActiveSheet.Range("I3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 2 CHT from I3.
        delsheet.ActiveSheet.Range("C6").NumberFormat = "0.# %"

        '   delta cyl  3

        delsheet.ActiveSheet.Range("C7").Value = _
                                        (sumsheet.ActiveSheet.Range("J3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 3 CHT from J3.
        delsheet.ActiveSheet.Range("C7").NumberFormat = "0.# %"

        '   delta cyl  4

        delsheet.ActiveSheet.Range("C8").Value = _
                                        (sumsheet.ActiveSheet.Range("K3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 4 CHT from K3.
        delsheet.ActiveSheet.Range("C8").NumberFormat = "0.# %"

        '   delta cyl  5

        delsheet.ActiveSheet.Range("C9").Value = _
                                        (sumsheet.ActiveSheet.Range("L3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 5 CHT from L3.
        delsheet.ActiveSheet.Range("C9").NumberFormat = "0.# %"

        '   delta cyl 6

        delsheet.ActiveSheet.Range("C10").Value = _
                                        (sumsheet.ActiveSheet.Range("M3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 6 CHT from M3, which completes C5 to C10 before protection is restored.
        delsheet.ActiveSheet.Range("C10").NumberFormat = "0.# %"
        '****    finished ****

        delsheet.ActiveSheet.Protection.Enabled = True


    End Sub

    ''' <summary>
    ''' Seven-cylinder form: EGT in B3 to H3, CHT in I3 to O3, sums divided by 7, and deltas on rows
    ''' 5 to 11. Dividing by 7 usually gives a long fraction. The "#.##" format shows at most two
    ''' decimals, but the deltas read the full stored value.
    ''' </summary>
    Public Sub CreateCyl7Delta(ByRef delsheet As AxOWC.AxSpreadsheet, _
                               ByVal sumsheet As AxOWC.AxSpreadsheet)

        ' Protection is disabled before writing and re-enabled at the end.
        delsheet.ActiveSheet.Protection.Enabled = False
        delsheet.ActiveSheet.Range("A3").Value = "AVERAGE"

        ' Seven labels, rows 5 to 11.
        delsheet.ActiveSheet.Range("A5").Value = "DELTA CYL 1"
        delsheet.ActiveSheet.Range("A6").Value = "DELTA CYL 2"
        delsheet.ActiveSheet.Range("A7").Value = "DELTA CYL 3"
        delsheet.ActiveSheet.Range("A8").Value = "DELTA CYL 4"
        delsheet.ActiveSheet.Range("A9").Value = "DELTA CYL 5"
        delsheet.ActiveSheet.Range("A10").Value = "DELTA CYL 6"
        delsheet.ActiveSheet.Range("A11").Value = "DELTA CYL 7"

        '****    calculations of average delta egt    ****

        delsheet.ActiveSheet.Range("B3").Value = _
                                        (sumsheet.ActiveSheet.Range("B3").Value + _
                                         sumsheet.ActiveSheet.Range("C3").Value + _
                                         sumsheet.ActiveSheet.Range("D3").Value + _
                                         sumsheet.ActiveSheet.Range("E3").Value + _
                                         sumsheet.ActiveSheet.Range("F3").Value + _
                                         sumsheet.ActiveSheet.Range("G3").Value + _
                                         sumsheet.ActiveSheet.Range("H3").Value) / 7

        ' E.g. EGTs 1330 through 1390 in steps of 10 sum to 9520, so B3 = 1360.
        delsheet.ActiveSheet.Range("B3").NumberFormat = "#.##"

        '   delta cyl  1

        delsheet.ActiveSheet.Range("B5").Value = _
                                        (sumsheet.ActiveSheet.Range("B3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 1 from B3: (1330 - 1360) / 1360 ≈ -0.022.
        delsheet.ActiveSheet.Range("B5").NumberFormat = "0.# %"

        '   delta cyl  2

        delsheet.ActiveSheet.Range("B6").Value = _
                                        (sumsheet.ActiveSheet.Range("C3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 2 from C3.
        delsheet.ActiveSheet.Range("B6").NumberFormat = "0.# %"

        '   delta cyl  3

        delsheet.ActiveSheet.Range("B7").Value = _
                                        (sumsheet.ActiveSheet.Range("D3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 3 from D3.
        delsheet.ActiveSheet.Range("B7").NumberFormat = "0.# %"

        '   delta cyl  4

        delsheet.ActiveSheet.Range("B8").Value = _
                                        (sumsheet.ActiveSheet.Range("E3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 4 from E3; with the example values it equals the mean, so its delta is 0.
        delsheet.ActiveSheet.Range("B8").NumberFormat = "0.# %"

        '   delta cyl  5

        delsheet.ActiveSheet.Range("B9").Value = _
                                        (sumsheet.ActiveSheet.Range("F3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 5 from F3.
        delsheet.ActiveSheet.Range("B9").NumberFormat = "0.# %"

        '   delta cyl 6

        delsheet.ActiveSheet.Range("B10").Value = _
                                        (sumsheet.ActiveSheet.Range("G3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 6 from G3.
        delsheet.ActiveSheet.Range("B10").NumberFormat = "0.# %"

        '   delta cyl 7

        delsheet.ActiveSheet.Range("B11").Value = _
                                        (sumsheet.ActiveSheet.Range("H3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 7 from H3, the last EGT column for seven cylinders: (1390 - 1360) / 1360 ≈
        ' +0.022 in the example.
        delsheet.ActiveSheet.Range("B11").NumberFormat = "0.# %"

        '****    calculations of average delta cht    ****

        delsheet.ActiveSheet.Range("C3").Value = _
                                        (sumsheet.ActiveSheet.Range("I3").Value + _
                                         sumsheet.ActiveSheet.Range("J3").Value + _
                                         sumsheet.ActiveSheet.Range("K3").Value + _
                                         sumsheet.ActiveSheet.Range("L3").Value + _
                                         sumsheet.ActiveSheet.Range("M3").Value + _
                                         sumsheet.ActiveSheet.Range("N3").Value + _
                                         sumsheet.ActiveSheet.Range("O3").Value) / 7

        ' CHT average over I3 to O3, the seven columns after the EGT block, divided by 7.
        delsheet.ActiveSheet.Range("C3").NumberFormat = "#.##"

        '   delta cyl  1

        delsheet.ActiveSheet.Range("C5").Value = _
                                        (sumsheet.ActiveSheet.Range("I3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 1 CHT from I3.
        delsheet.ActiveSheet.Range("C5").NumberFormat = "0.# %"

        '   delta cyl  2

        delsheet.ActiveSheet.Range("C6").Value = _
                                        (sumsheet.ActiveSheet.Range("J3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 2 CHT from J3.
        delsheet.ActiveSheet.Range("C6").NumberFormat = "0.# %"

        '   delta cyl  3

        delsheet.ActiveSheet.Range("C7").Value = _
                                        (sumsheet.ActiveSheet.Range("K3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 3 CHT from K3.
        delsheet.ActiveSheet.Range("C7").NumberFormat = "0.# %"

        '   delta cyl  4

        delsheet.ActiveSheet.Range("C8").Value = _
                                        (sumsheet.ActiveSheet.Range("L3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 4 CHT from L3.
        delsheet.ActiveSheet.Range("C8").NumberFormat = "0.# %"

        '   delta cyl  5

        delsheet.ActiveSheet.Range("C9").Value = _
                                        (sumsheet.ActiveSheet.Range("M3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 5 CHT from M3.
        delsheet.ActiveSheet.Range("C9").NumberFormat = "0.# %"

        '   delta cyl 6

        delsheet.ActiveSheet.Range("C10").Value = _
                                        (sumsheet.ActiveSheet.Range("N3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 6 CHT from N3.
        delsheet.ActiveSheet.Range("C10").NumberFormat = "0.# %"

        '   delta cyl 7

        delsheet.ActiveSheet.Range("C11").Value = _
                                        (sumsheet.ActiveSheet.Range("O3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 7 CHT from O3, the last source column for this count.
        delsheet.ActiveSheet.Range("C11").NumberFormat = "0.# %"

        '****    finished ****

        delsheet.ActiveSheet.Protection.Enabled = True

    End Sub

    ''' <summary>
    ''' Eight-cylinder form: EGT in B3 to I3, CHT in J3 to Q3, sums divided by 8, and deltas on rows
    ''' 5 to 12. SummaryPlot's J4:Q6 copy for eight cylinders reads the same CHT columns, one row
    ''' band lower.
    ''' </summary>
    Public Sub CreateCyl8Delta(ByRef delsheet As AxOWC.AxSpreadsheet, _
                               ByVal sumsheet As AxOWC.AxSpreadsheet)


        ' Protection is off while writing.
        delsheet.ActiveSheet.Protection.Enabled = False
        delsheet.ActiveSheet.Range("A3").Value = "AVERAGE"

        ' Eight labels, rows 5 to 12.
        delsheet.ActiveSheet.Range("A5").Value = "DELTA CYL 1"
        delsheet.ActiveSheet.Range("A6").Value = "DELTA CYL 2"
        delsheet.ActiveSheet.Range("A7").Value = "DELTA CYL 3"
        delsheet.ActiveSheet.Range("A8").Value = "DELTA CYL 4"
        delsheet.ActiveSheet.Range("A9").Value = "DELTA CYL 5"
        delsheet.ActiveSheet.Range("A10").Value = "DELTA CYL 6"
        delsheet.ActiveSheet.Range("A11").Value = "DELTA CYL 7"
        delsheet.ActiveSheet.Range("A12").Value = "DELTA CYL 8"

        '****    calculations of average delta egt    ****

        delsheet.ActiveSheet.Range("B3").Value = _
                                        (sumsheet.ActiveSheet.Range("B3").Value + _
                                         sumsheet.ActiveSheet.Range("C3").Value + _
                                         sumsheet.ActiveSheet.Range("D3").Value + _
                                         sumsheet.ActiveSheet.Range("E3").Value + _
                                         sumsheet.ActiveSheet.Range("F3").Value + _
                                         sumsheet.ActiveSheet.Range("G3").Value + _
                                         sumsheet.ActiveSheet.Range("H3").Value + _
                                         sumsheet.ActiveSheet.Range("I3").Value) / 8

        ' E.g. eight EGTs summing to 10800 give 1350 in B3; a cylinder at 1323 then gets (1323 -
        ' 1350) / 1350 = -0.02, about -2 %.
        delsheet.ActiveSheet.Range("B3").NumberFormat = "#.##"

        '   delta cyl  1

        delsheet.ActiveSheet.Range("B5").Value = _
                                        (sumsheet.ActiveSheet.Range("B3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 1 from B3.
        delsheet.ActiveSheet.Range("B5").NumberFormat = "0.# %"

        '   delta cyl  2

        delsheet.ActiveSheet.Range("B6").Value = _
                                        (sumsheet.ActiveSheet.Range("C3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 2 from C3.
        delsheet.ActiveSheet.Range("B6").NumberFormat = "0.# %"

        '   delta cyl  3

        delsheet.ActiveSheet.Range("B7").Value = _
                                        (sumsheet.ActiveSheet.Range("D3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 3 from D3.
        delsheet.ActiveSheet.Range("B7").NumberFormat = "0.# %"

        '   delta cyl  4

        delsheet.ActiveSheet.Range("B8").Value = _
                                        (sumsheet.ActiveSheet.Range("E3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 4 from E3.
        delsheet.ActiveSheet.Range("B8").NumberFormat = "0.# %"

        '   delta cyl  5

        delsheet.ActiveSheet.Range("B9").Value = _
                                        (sumsheet.ActiveSheet.Range("F3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 5 from F3.
        delsheet.ActiveSheet.Range("B9").NumberFormat = "0.# %"

        '   delta cyl 6

        delsheet.ActiveSheet.Range("B10").Value = _
                                        (sumsheet.ActiveSheet.Range("G3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 6 from G3.
        delsheet.ActiveSheet.Range("B10").NumberFormat = "0.# %"

        '   delta cyl 7

        delsheet.ActiveSheet.Range("B11").Value = _
                                        (sumsheet.ActiveSheet.Range("H3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 7 from H3.
        delsheet.ActiveSheet.Range("B11").NumberFormat = "0.# %"

        '   delta cyl 8

        delsheet.ActiveSheet.Range("B12").Value = _
                                        (sumsheet.ActiveSheet.Range("I3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 8 from I3, the last EGT column for eight cylinders.
        delsheet.ActiveSheet.Range("B12").NumberFormat = "0.# %"

        '****    calculations of average delta cht    ****

        delsheet.ActiveSheet.Range("C3").Value = _
                                        (sumsheet.ActiveSheet.Range("J3").Value + _
                                         sumsheet.ActiveSheet.Range("K3").Value + _
                                         sumsheet.ActiveSheet.Range("L3").Value + _
                                         sumsheet.ActiveSheet.Range("M3").Value + _
                                         sumsheet.ActiveSheet.Range("N3").Value + _
                                         sumsheet.ActiveSheet.Range("O3").Value + _
                                         sumsheet.ActiveSheet.Range("P3").Value + _
                                         sumsheet.ActiveSheet.Range("Q3").Value) / 8

        ' CHT average over J3 to Q3 divided by 8, written to C3 before any CHT delta reads it.
        delsheet.ActiveSheet.Range("C3").NumberFormat = "#.##"

        '   delta cyl  1

        delsheet.ActiveSheet.Range("C5").Value = _
                                        (sumsheet.ActiveSheet.Range("J3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 1 CHT from J3.
        delsheet.ActiveSheet.Range("C5").NumberFormat = "0.# %"

        '   delta cyl  2

        delsheet.ActiveSheet.Range("C6").Value = _
                                        (sumsheet.ActiveSheet.Range("K3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 2 CHT from K3.
        delsheet.ActiveSheet.Range("C6").NumberFormat = "0.# %"

        '   delta cyl  3

        delsheet.ActiveSheet.Range("C7").Value = _
                                        (sumsheet.ActiveSheet.Range("L3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 3 CHT from L3.
        delsheet.ActiveSheet.Range("C7").NumberFormat = "0.# %"

        '   delta cyl  4

        delsheet.ActiveSheet.Range("C8").Value = _
                                        (sumsheet.ActiveSheet.Range("M3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 4 CHT from M3.
        delsheet.ActiveSheet.Range("C8").NumberFormat = "0.# %"

        '   delta cyl  5

        delsheet.ActiveSheet.Range("C9").Value = _
                                        (sumsheet.ActiveSheet.Range("N3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 5 CHT from N3.
        delsheet.ActiveSheet.Range("C9").NumberFormat = "0.# %"

        '   delta cyl 6

        delsheet.ActiveSheet.Range("C10").Value = _
                                        (sumsheet.ActiveSheet.Range("O3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 6 CHT from O3.
        delsheet.ActiveSheet.Range("C10").NumberFormat = "0.# %"

        '   delta cyl 7

        delsheet.ActiveSheet.Range("C11").Value = _
                                        (sumsheet.ActiveSheet.Range("P3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 7 CHT from P3.
        delsheet.ActiveSheet.Range("C11").NumberFormat = "0.# %"

        '   delta cyl 8

        delsheet.ActiveSheet.Range("C12").Value = _
                                        (sumsheet.ActiveSheet.Range("Q3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 8 CHT from Q3.
        delsheet.ActiveSheet.Range("C12").NumberFormat = "0.# %"

        '****    finished ****

        delsheet.ActiveSheet.Protection.Enabled = True

    End Sub

    ''' <summary>
    ''' Nine-cylinder form: EGT in B3 to J3, CHT in K3 to S3, sums divided by 9, and deltas on rows
    ''' 5 to 13. Row 13 is the deepest any routine writes and still lies inside the A1:C15 block
    ''' that FillDelta styles.
    ''' </summary>
    Public Sub CreateCyl9Delta(ByRef delsheet As AxOWC.AxSpreadsheet, _
                               ByVal sumsheet As AxOWC.AxSpreadsheet)

        ' Protection is off while writing.
        delsheet.ActiveSheet.Protection.Enabled = False
        delsheet.ActiveSheet.Range("A3").Value = "AVERAGE"

        ' Nine labels, rows 5 to 13.
        delsheet.ActiveSheet.Range("A5").Value = "DELTA CYL 1"
        delsheet.ActiveSheet.Range("A6").Value = "DELTA CYL 2"
        delsheet.ActiveSheet.Range("A7").Value = "DELTA CYL 3"
        delsheet.ActiveSheet.Range("A8").Value = "DELTA CYL 4"
        delsheet.ActiveSheet.Range("A9").Value = "DELTA CYL 5"
        delsheet.ActiveSheet.Range("A10").Value = "DELTA CYL 6"
        delsheet.ActiveSheet.Range("A11").Value = "DELTA CYL 7"
        delsheet.ActiveSheet.Range("A12").Value = "DELTA CYL 8"
        delsheet.ActiveSheet.Range("A13").Value = "DELTA CYL 9"

        '****    calculations of average delta egt    ****

        delsheet.ActiveSheet.Range("B3").Value = _
                                        (sumsheet.ActiveSheet.Range("B3").Value + _
                                         sumsheet.ActiveSheet.Range("C3").Value + _
                                         sumsheet.ActiveSheet.Range("D3").Value + _
                                         sumsheet.ActiveSheet.Range("E3").Value + _
                                         sumsheet.ActiveSheet.Range("F3").Value + _
                                         sumsheet.ActiveSheet.Range("G3").Value + _
                                         sumsheet.ActiveSheet.Range("H3").Value + _
                                         sumsheet.ActiveSheet.Range("I3").Value + _
                                         sumsheet.ActiveSheet.Range("J3").Value) / 9

        ' E.g. nine EGTs summing to 12150 give 1350 in B3; a cylinder at 1377 then shows (1377 -
        ' 1350) / 1350 = +0.02.
        delsheet.ActiveSheet.Range("B3").NumberFormat = "#.##"

        '   delta cyl  1

        delsheet.ActiveSheet.Range("B5").Value = _
                                        (sumsheet.ActiveSheet.Range("B3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 1 from B3.
        delsheet.ActiveSheet.Range("B5").NumberFormat = "0.# %"

        '   delta cyl  2

        delsheet.ActiveSheet.Range("B6").Value = _
                                        (sumsheet.ActiveSheet.Range("C3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 2 from C3.
        delsheet.ActiveSheet.Range("B6").NumberFormat = "0.# %"

        '   delta cyl  3

        delsheet.ActiveSheet.Range("B7").Value = _
                                        (sumsheet.ActiveSheet.Range("D3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 3 from D3.
        delsheet.ActiveSheet.Range("B7").NumberFormat = "0.# %"

        '   delta cyl  4

        delsheet.ActiveSheet.Range("B8").Value = _
                                        (sumsheet.ActiveSheet.Range("E3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 4 from E3.
        delsheet.ActiveSheet.Range("B8").NumberFormat = "0.# %"

        '   delta cyl  5

        delsheet.ActiveSheet.Range("B9").Value = _
                                        (sumsheet.ActiveSheet.Range("F3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 5 from F3.
        delsheet.ActiveSheet.Range("B9").NumberFormat = "0.# %"

        '   delta cyl 6

        delsheet.ActiveSheet.Range("B10").Value = _
                                        (sumsheet.ActiveSheet.Range("G3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 6 from G3.
        delsheet.ActiveSheet.Range("B10").NumberFormat = "0.# %"

        '   delta cyl 7

        delsheet.ActiveSheet.Range("B11").Value = _
                                        (sumsheet.ActiveSheet.Range("H3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 7 from H3.
        delsheet.ActiveSheet.Range("B11").NumberFormat = "0.# %"

        '   delta cyl 8

        delsheet.ActiveSheet.Range("B12").Value = _
                                        (sumsheet.ActiveSheet.Range("I3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 8 from I3.
        delsheet.ActiveSheet.Range("B12").NumberFormat = "0.# %"

        '   delta cyl 9

        delsheet.ActiveSheet.Range("B13").Value = _
                                        (sumsheet.ActiveSheet.Range("J3").Value - _
                                         delsheet.ActiveSheet.Range("B3").Value) / _
                                         delsheet.ActiveSheet.Range("B3").Value

        ' Cylinder 9 from J3, the last EGT column for nine cylinders.
        delsheet.ActiveSheet.Range("B13").NumberFormat = "0.# %"

        '****    calculations of average delta cht    ****

        delsheet.ActiveSheet.Range("C3").Value = _
                                        (sumsheet.ActiveSheet.Range("K3").Value + _
                                         sumsheet.ActiveSheet.Range("L3").Value + _
                                         sumsheet.ActiveSheet.Range("M3").Value + _
                                         sumsheet.ActiveSheet.Range("N3").Value + _
                                         sumsheet.ActiveSheet.Range("O3").Value + _
                                         sumsheet.ActiveSheet.Range("P3").Value + _
                                         sumsheet.ActiveSheet.Range("Q3").Value + _
                                         sumsheet.ActiveSheet.Range("R3").Value + _
                                         sumsheet.ActiveSheet.Range("S3").Value) / 9

        ' CHT average over K3 to S3 divided by 9.
        delsheet.ActiveSheet.Range("C3").NumberFormat = "#.##"

        '   delta cyl  1

        delsheet.ActiveSheet.Range("C5").Value = _
                                        (sumsheet.ActiveSheet.Range("K3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 1 CHT from K3.
        delsheet.ActiveSheet.Range("C5").NumberFormat = "0.# %"

        '   delta cyl  2

        delsheet.ActiveSheet.Range("C6").Value = _
                                        (sumsheet.ActiveSheet.Range("L3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 2 CHT from L3.
        delsheet.ActiveSheet.Range("C6").NumberFormat = "0.# %"

        '   delta cyl  3

        delsheet.ActiveSheet.Range("C7").Value = _
                                        (sumsheet.ActiveSheet.Range("M3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 3 CHT from M3.
        delsheet.ActiveSheet.Range("C7").NumberFormat = "0.# %"

        '   delta cyl  4

        delsheet.ActiveSheet.Range("C8").Value = _
                                        (sumsheet.ActiveSheet.Range("N3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 4 CHT from N3.
        delsheet.ActiveSheet.Range("C8").NumberFormat = "0.# %"

        '   delta cyl  5

        delsheet.ActiveSheet.Range("C9").Value = _
                                        (sumsheet.ActiveSheet.Range("O3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 5 CHT from O3.
        delsheet.ActiveSheet.Range("C9").NumberFormat = "0.# %"

        '   delta cyl 6

        delsheet.ActiveSheet.Range("C10").Value = _
                                        (sumsheet.ActiveSheet.Range("P3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 6 CHT from P3.
        delsheet.ActiveSheet.Range("C10").NumberFormat = "0.# %"

        '   delta cyl 7

        delsheet.ActiveSheet.Range("C11").Value = _
                                        (sumsheet.ActiveSheet.Range("Q3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 7 CHT from Q3.
        delsheet.ActiveSheet.Range("C11").NumberFormat = "0.# %"

        '   delta cyl 8

        delsheet.ActiveSheet.Range("C12").Value = _
                                        (sumsheet.ActiveSheet.Range("R3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 8 CHT from R3.
        delsheet.ActiveSheet.Range("C12").NumberFormat = "0.# %"

        '   delta cyl 9

        delsheet.ActiveSheet.Range("C13").Value = _
                                        (sumsheet.ActiveSheet.Range("S3").Value - _
                                         delsheet.ActiveSheet.Range("C3").Value) / _
                                         delsheet.ActiveSheet.Range("C3").Value

        ' Cylinder 9 CHT from S3, the rightmost column any delta routine reads.
        delsheet.ActiveSheet.Range("C13").NumberFormat = "0.# %"

        '****    finished ****

        delsheet.ActiveSheet.Protection.Enabled = True

    End Sub

    ''' <summary>
    ''' Copies the label column and a cylinder-dependent block of rows 4 to 6 from osheet into
    ''' nsheet. It then adds a chart to nchart, bound to nsheet, with row 4 as the MAXI series and
    ''' row 6 as the LIMITS series. The source columns are the ones the delta routines treat as CHT
    ''' for the same cylinder count. Data moves through the clipboard, so each Copy must be followed
    ''' by its Paste before anything else copies.
    ''' </summary>
    Public Sub SummaryPlot(ByVal osheet As AxOWC.AxSpreadsheet, _
    ByRef nsheet As AxOWC10.AxSpreadsheet, ByRef nchart As AxOWC10.AxChartSpace)

        Dim chartA As OWC10.ChChart
        Dim seriesA As OWC10.ChSeries

        ' A4:A6 holds the row labels; they go to the same cells in nsheet so that the series-name
        ' addresses A4 and A6 below find them.
        osheet.ActiveSheet.Range("A4:A6").Copy()

        ' The cast to OWC10._Range exposes Paste on the newer control's range. osheet is the AxOWC
        ' control and nsheet the AxOWC10 one, and the clipboard carries the cells between them.
        CType(nsheet.ActiveSheet.Range("A4:A6"), OWC10._Range).Paste()

        Select Case RawData1.Cyl_Num
            Case 4
                osheet.ActiveSheet.Range("F4:I6").Copy()
            Case 6
                osheet.ActiveSheet.Range("H4:M6").Copy()
            Case 7
                osheet.ActiveSheet.Range("I4:O6").Copy()
            Case 8
                osheet.ActiveSheet.Range("J4:Q6").Copy()
            Case 9
                osheet.ActiveSheet.Range("K4:S6").Copy()
        End Select


        ' Pasting at B4 fills from B4 onward, so four cylinders land in B4:E6 and nine in B4:J6,
        ' which are the spans the SetData calls bind.
        CType(nsheet.ActiveSheet.Range("B4"), OWC10._Range).Paste()

        ' Once the chart is bound to nsheet's control, the address strings in SetData refer to
        ' nsheet cells, which is why the paste has to finish first.
        nchart.DataSource = nsheet.GetOcx
        ' The legend shown here is only provisional; the screen-size test at the end decides again
        ' whether the chart has one.
        chartA = nchart.Charts.Add(-1)
        chartA.HasLegend = True
        chartA.Legend.Position = OWC10.ChartLegendPositionEnum.chLegendPositionBottom
        ' The chart type is a raw integer cast to ChartChartTypeEnum.
        chartA.Type = CType(34, OWC10.ChartChartTypeEnum)

        ' First series: its name is bound to A4 and its values to row 4 across the cylinder
        ' columns.
        seriesA = chartA.SeriesCollection.Add(-1)
        seriesA.SetData(OWC10.ChartDimensionsEnum.chDimSeriesNames, _
                         OWC10.ChartSpecialDataSourcesEnum.chDataBound, "A4")

        ' Each span starts at B and is as wide as the cylinder count: B plus 4 columns ends at E,
        ' and B plus 9 ends at J. A Cyl_Num outside these five cases leaves this series with no
        ' values bound.
        Select Case RawData1.Cyl_Num
            Case 4
                seriesA.SetData(OWC10.ChartDimensionsEnum.chDimValues, _
                OWC10.ChartSpecialDataSourcesEnum.chDataBound, "B4:E4")
            Case 6
                seriesA.SetData(OWC10.ChartDimensionsEnum.chDimValues, _
                OWC10.ChartSpecialDataSourcesEnum.chDataBound, "B4:G4")
            Case 7
                seriesA.SetData(OWC10.ChartDimensionsEnum.chDimValues, _
                OWC10.ChartSpecialDataSourcesEnum.chDataBound, "B4:H4")
            Case 8
                seriesA.SetData(OWC10.ChartDimensionsEnum.chDimValues, _
                OWC10.ChartSpecialDataSourcesEnum.chDataBound, "B4:I4")
            Case 9
                seriesA.SetData(OWC10.ChartDimensionsEnum.chDimValues, _
                OWC10.ChartSpecialDataSourcesEnum.chDataBound, "B4:J4")
        End Select

        ' A blue medium line with bold blue Arial labels on white sets this series apart from the
        ' red second one.
        seriesA.Line.Color = "Blue"
        seriesA.Line.Weight = OWC10.LineWeightEnum.owcLineWeightMedium
        seriesA.Name = "MAXI"

        ' Index 0 addresses the label set just added, and the next lines style it.
        seriesA.DataLabelsCollection.Add()
        seriesA.DataLabelsCollection(0).Font.Size = 7
        seriesA.DataLabelsCollection(0).Font.Color = "Blue"
        seriesA.DataLabelsCollection(0).Font.Name = "Arial"
        seriesA.DataLabelsCollection(0).Font.Bold = True
        seriesA.DataLabelsCollection(0).Interior.Color = "White"

        ' Second series: its name comes from A6 and its values from row 6, using the same
        ' per-count spans as the first.
        seriesA = chartA.SeriesCollection.Add(-1)
        seriesA.SetData(OWC10.ChartDimensionsEnum.chDimSeriesNames, _
                         OWC10.ChartSpecialDataSourcesEnum.chDataBound, "A6")

        Select Case RawData1.Cyl_Num
            Case 4
                seriesA.SetData(OWC10.ChartDimensionsEnum.chDimValues, _
                OWC10.ChartSpecialDataSourcesEnum.chDataBound, "B6:E6")
            Case 6
                seriesA.SetData(OWC10.ChartDimensionsEnum.chDimValues, _
                OWC10.ChartSpecialDataSourcesEnum.chDataBound, "B6:G6")
            Case 7
                seriesA.SetData(OWC10.ChartDimensionsEnum.chDimValues, _
                OWC10.ChartSpecialDataSourcesEnum.chDataBound, "B6:H6")
            Case 8
                seriesA.SetData(OWC10.ChartDimensionsEnum.chDimValues, _
                OWC10.ChartSpecialDataSourcesEnum.chDataBound, "B6:I6")
            Case 9
                seriesA.SetData(OWC10.ChartDimensionsEnum.chDimValues, _
                OWC10.ChartSpecialDataSourcesEnum.chDataBound, "B6:J6")
        End Select

        ' Red and named LIMITS; unlike the first series it gets no data labels.
        seriesA.Line.Color = "Red"
        seriesA.Line.Weight = OWC10.LineWeightEnum.owcLineWeightMedium
        seriesA.Name = "LIMITS"

        ' Axis 0 scales automatically and shows grid lines and tick labels.
        chartA.Axes.Item(0).Scaling.HasAutoMaximum = True
        chartA.Axes.Item(0).Scaling.HasAutoMinimum = True
        chartA.Axes.Item(0).HasMajorGridlines = True
        chartA.Axes.Item(0).HasTickLabels = True
        chartA.Legend.Font.Size = 8

        ' Axis 1 uses fixed scaling. Both auto flags are turned off so that the Maximum and
        ' Minimum assigned next take effect.
        chartA.Axes.Item(1).HasMajorGridlines = False
        chartA.Axes.Item(1).Scaling.HasAutoMaximum = False
        chartA.Axes.Item(1).Scaling.HasAutoMinimum = False

        ' When PlotCSV is False the limits come from NewDecomp. Otherwise EngUnit picks a fixed
        ' pair, and any value other than "F" takes the second pair.
        If PlotCSV = False Then
            chartA.Axes.Item(1).Scaling.Maximum = NewDecomp.Get_ChtLimit
            chartA.Axes.Item(1).Scaling.Minimum = NewDecomp.Get_ChtLow
        Else
            ' 450/150 and 232/66 equal CHTLIMITF/CHTLOWF and CHTLIMITC/CHTLOWC, written here as
            ' literals.
            If EngUnit = "F" Then
                chartA.Axes.Item(1).Scaling.Maximum = 450
                chartA.Axes.Item(1).Scaling.Minimum = 150
            Else
                chartA.Axes.Item(1).Scaling.Maximum = 232
                chartA.Axes.Item(1).Scaling.Minimum = 66
            End If
        End If

        ' Axis 1 labels are drawn in white.
        chartA.Axes.Item(1).Font.Color = "white"
        chartA.Legend.Font.Size = 8

        ' Both are Short; CType to Short throws OverflowException if a screen dimension exceeds
        ' 32767.
        Dim owidth, oheight As Short

        owidth = CType(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, Short)
        oheight = CType(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height, Short)

        ' Only a primary screen of exactly 800 by 600 hides the legend; any other size, larger or
        ' smaller, keeps it. The non-short-circuit And evaluates both comparisons, which has no
        ' side effects here.
        If owidth = 800 And oheight = 600 Then
            chartA.HasLegend = False
        Else
            chartA.HasLegend = True
        End If

    End Sub

    ''' <summary>
    ''' Finds the index whose title equals title_str and returns rawdata at that index.
    ''' RawData1.isTwin picks the table: Single_Title at indices 0 to 56 (57 entries) or Twin_Title
    ''' at 0 to 89 (90 entries). Matching is exact string equality, so case and spacing must agree.
    ''' With duplicate titles the first index wins, and with no match the result is never assigned,
    ''' so the default value of DrawData.data_struct is returned.
    ''' </summary>
    Private Function GetDataValues(ByVal title_str As String, _
                    ByVal rawdata As DrawData) As DrawData.data_struct

        Dim k As Integer

        ' The table choice reads the global RawData1, not the rawdata argument, so both must
        ' describe the same data set for the index to line up.
        If RawData1.isTwin = False Then
            For k = 0 To 56
                If (Single_Title(k) = title_str) Then
                    GetDataValues = rawdata(k)
                    ' Exit For stops the scan at the first match.
                    Exit For
                End If
            Next
        Else
            ' Twin data uses the larger 90-entry title table, looked up the same way.
            For k = 0 To 89
                If (Twin_Title(k) = title_str) Then
                    GetDataValues = rawdata(k)
                    Exit For
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Averages the first RawData1.getTotalRec entries of data_arr, leaving NULL_VALUE entries out
    ''' of both the sum and the count. Example: 10, NULL_VALUE, 20 gives 30 / (3 - 1) = 15. With no
    ''' As clause the function returns an Object holding the Double.
    ''' </summary>
    Private Function calAvgData(ByVal data_arr() As Double)

        Dim j, totrecord, nullrecord As Long
        Dim sumdata As Double

        sumdata = 0.0
        nullrecord = 0

        ' The count comes from RawData1, not data_arr.Length; data_arr must hold at least that
        ' many entries or indexing throws IndexOutOfRangeException.
        totrecord = RawData1.getTotalRec

        For j = 0 To totrecord - 1
            ' Entries are compared with exact equality to NULL_VALUE, so only that exact value is
            ' skipped.
            If data_arr(j) = NULL_VALUE Then
                nullrecord = nullrecord + 1
            Else
                sumdata = sumdata + data_arr(j)
            End If
        Next

        ' If every entry is NULL_VALUE, or getTotalRec is 0, the divisor is 0. The Double division
        ' then yields NaN rather than throwing.
        sumdata = sumdata / (totrecord - nullrecord)
        calAvgData = sumdata

    End Function

    ''' <summary>
    ''' Returns the largest non-null value among the first getTotalRec entries. The seed of -10000
    ''' is returned when there are no entries or all are NULL_VALUE. Math.Max keeps the seed, so a
    ''' result below -10000 is never returned.
    ''' </summary>
    Private Function calMaxData(ByVal data_arr() As Double)

        Dim j, totrecord As Long
        Dim maxdata As Double

        totrecord = RawData1.getTotalRec

        maxdata = -10000

        For j = 0 To totrecord - 1

            If data_arr(j) <> NULL_VALUE Then
                ' E.g. 5, NULL_VALUE, 12 moves the running maximum from -10000 to 5, then to 12.
                maxdata = Math.Max(maxdata, data_arr(j))
            End If
        Next

        calMaxData = maxdata
    End Function

    ''' <summary>
    ''' Mirror of calMaxData: the seed of 10000 is returned when nothing is counted, and no result
    ''' above 10000 is possible because Math.Min keeps the seed.
    ''' </summary>
    Private Function calMinData(ByVal data_arr() As Double)

        Dim j, totrecord As Long
        Dim mindata As Double

        totrecord = RawData1.getTotalRec

        mindata = 10000

        For j = 0 To totrecord - 1

            If data_arr(j) <> NULL_VALUE Then
                ' E.g. 5, NULL_VALUE, 12 moves the running minimum from 10000 to 5, where it
                ' stays.
                mindata = Math.Min(mindata, data_arr(j))
            End If
        Next
        calMinData = mindata

    End Function


End Module
End Namespace
