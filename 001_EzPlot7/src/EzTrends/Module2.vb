' Shared helpers for the trend-plot windows: they build the plot title from the selected flights,
' read or create a small y-range file, colour and annotate AxiPlotX charts, compute moving
' averages, and keep the data grid and the plot cursors in step. Module fields hold the open graph
' forms and the per-side Hobbs values that displayHobs reads. A cursor move raised by any graph
' goes through Graph_movecursor, which has RawData1 highlight the matching grid row and then moves
' each open graph's data cursor to that row. beforePrintSetting must run before afterPrintSetting,
' because the latter restores trace widths the former saved in chl_width. getDataValues fills the
' RawData1.GetVariables table that GetMark later reads.
Option Strict Off
Option Explicit On

Imports System.Drawing.Color
Imports System.Drawing.ColorTranslator
Imports System.Convert
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.IO

Namespace EzTrends
Module Module2
    Public frmdisplayflights1 As frmDisplayFlights
    Public OptionCfg As frmOptionConfig
    ''' <summary>
    ''' WithEvents is what lets Graph_movecursor below handle MoveCursor from these three forms;
    ''' assigning a new form to one of these fields moves the handler onto that form.
    ''' </summary>
    Public WithEvents OptionGraph1 As frmOption
    Public WithEvents RightGraph1 As RightGraph
    Public WithEvents Graph1 As Graph

    ''' <summary>
    ''' Starts from AircraftID with underscores trimmed from both ends, then appends one "Flt #id
    ''' date time," entry for each of the first total_select entries of FltID, FltDate and FltTime.
    ''' A line break follows the fourth entry and then every fifth entry after it: with 12 flights,
    ''' breaks come after idx 3 and idx 8 (numCount reaches 5 at idx 8).
    ''' </summary>
    Function GetPlotTitle() As String
        Dim numCount As Integer = 0
        Dim titleStr As String

        titleStr = "Aircraft Number: " + AircraftID.Trim("_"c) + " "
        For idx As Integer = 0 To total_select - 1
            titleStr = titleStr + "Flt #" & FltID(idx) & " " & FltDate(idx) & " " & FltTime(idx) & ",  "
            ' The break is skipped after the last entry, so the title never ends in an empty line.
            If idx = 3 And idx <> total_select - 1 Then
                titleStr = titleStr & vbCrLf
            End If
            If idx > 3 Then
                numCount = numCount + 1
                If (numCount Mod 5 = 0) And (idx <> total_select - 1) Then
                    titleStr = titleStr & vbCrLf
                End If
            End If
        Next idx


        ' Trim removes the trailing spaces of the last ",  " separator, which leaves the comma as
        ' the final character so it can be cut off; with no flights selected only the aircraft
        ' part remains.
        titleStr = Trim(titleStr)
        If titleStr.EndsWith(",") Then
            titleStr = titleStr.Substring(0, Len(titleStr) - 1)
        End If

        Return titleStr

    End Function

    ''' <summary>
    ''' flg "left" reads slot 0 of HobsFound, StartHobbs and EndHobbs; any other value reads slot 1.
    ''' Example: start "1234.5" and end "1236.0" give "Hobbs Start = 1234.5; Hobbs End = 1236.0;
    ''' Hobbs Duration = 1.5".
    ''' </summary>
    Public Sub displayHobs(ByVal axiplotX As AxiPlotLibrary.AxiPlotX, ByVal flg As String)
        Dim hobs_chk As Boolean
        Dim hbs_start As Double = 0.0
        Dim hbs_end As Double = 0.0
        Dim hbs_duration As Double
        Dim hbs_idx As Integer

        hbs_idx = axiplotX.GetLabelIndexByName("lblHobs")
        ' Clearing first means an early Exit Sub on a conversion error, such as the initial empty
        ' strings in StartHobbs and EndHobbs, leaves no text from an earlier call.
        axiplotX.Labels(hbs_idx).Caption = ""
        If flg = "left" Then
            hobs_chk = HobsFound(0)
            Try
                hbs_start = Convert.ToDouble(StartHobbs(0))
                hbs_end = Convert.ToDouble(EndHobbs(0))
            Catch ex2 As Exception
                Exit Sub
            End Try
        Else
            hobs_chk = HobsFound(1)
            Try
                hbs_start = Convert.ToDouble(StartHobbs(1))
                hbs_end = Convert.ToDouble(EndHobbs(1))
            Catch ex2 As Exception
                Exit Sub
            End Try
        End If

        ' HobsFound decides whether the label is shown even when both strings convert.
        If hobs_chk Then
            hbs_duration = hbs_end - hbs_start
            axiplotX.Labels(hbs_idx).Caption = "Hobbs Start = " + _
                                               VB.Format(hbs_start, "#0.0") + _
                                               "; Hobbs End = " + _
                                               VB.Format(hbs_end, "#0.0") + _
                                               "; Hobbs Duration = " + _
                                               VB.Format(hbs_duration, "#0.0")

        Else
            axiplotX.Labels(hbs_idx).Caption = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns four integers from the first line of f_limit, split on ":". When the file is
    ''' missing, the defaults are written out as "800:1000:200:350" and also returned. Val gives 0
    ''' for a non-numeric field instead of throwing, so "abc:1000:200:350" returns 0 first.
    ''' Fractional values are rounded when they are stored into the Integer array.
    ''' </summary>
    Public Function getYMinSpan(ByVal f_limit As String) As Integer()
        Dim yminspan() As Integer
        Dim fidx As Integer
        Dim rd_buffer As String
        Dim str_arr() As String
        ReDim yminspan(3)
        If System.IO.File.Exists(f_limit) = False Then
            yminspan(0) = 800 'ratio_min
            yminspan(1) = 1000 'ratio_max
            yminspan(2) = 200 'Alt_min
            yminspan(3) = 350 'Alt_max
            ' FreeFile supplies a file number not already in use by the VB file functions.
            fidx = FreeFile()
            FileOpen(fidx, f_limit, OpenMode.Output, OpenAccess.Write)
            PrintLine(fidx, CType(yminspan(0), String) + ":" + CType(yminspan(1), String) + ":" + _
                            CType(yminspan(2), String) + ":" + CType(yminspan(3), String))
            FileClose(fidx)
        Else
            'Get Yaxis range
            Try
                fidx = FreeFile()
                FileOpen(fidx, f_limit, OpenMode.Input, OpenAccess.Read)
                rd_buffer = LineInput(fidx)
                FileClose(fidx)

                ' A line with fewer than four fields makes str_arr(idx) throw, which sends control
                ' to the Catch below.
                str_arr = Split(rd_buffer, ":")
                For idx As Integer = 0 To 3
                    yminspan(idx) = Val(str_arr(idx))
                Next idx

            Catch ex2 As Exception
                ' After a read failure, the file is closed and deleted. The recursive call then
                ' takes the missing-file branch, so the defaults are written again and returned.
                FileClose(fidx)
                System.IO.File.Delete(f_limit)
                yminspan = getYMinSpan(f_limit)
                Exit Try
            End Try
        End If

        Return yminspan
    End Function

    ''' <summary>
    ''' cylNum 0 always sets the same four colours on channels 0 to 3, whatever num_Variables is.
    ''' For 4, 6, 7, 8 and 9, channel i and channel i+cylNum get the same colour, so two runs of
    ''' cylNum channels match each other. Channels 2*cylNum and 2*cylNum+1 get Purple and Brown.
    ''' Example, cylNum 6 with 14 variables: 0 and 6 Red, 5 and 11 LightBlue, 12 Purple, 13 Brown.
    ''' Channels past 2*cylNum+1, and any other cylNum such as 5, keep their current colours.
    ''' </summary>
    Public Sub setLineColor(ByRef axiplotX As AxiPlotLibrary.AxiPlotX, ByVal cylNum As Integer, ByVal num_Variables As Integer)
        Select Case cylNum
            Case Is = 0
                axiplotX.Channel(0).Color = ToOle(Color.Red)
                axiplotX.Channel(1).Color = ToOle(Color.Lime)
                axiplotX.Channel(2).Color = ToOle(Color.Blue)
                axiplotX.Channel(3).Color = ToOle(Color.Yellow)

            ' With 4, the shared colours match cylNum 0 except that position 2 uses Aqua instead
            ' of Blue.
            Case Is = 4
                For idx As Integer = 0 To num_Variables - 1
                    Select Case idx
                        Case Is = 0, 4
                            axiplotX.Channel(idx).Color = ToOle(Color.Red)
                        Case Is = 1, 5
                            axiplotX.Channel(idx).Color = ToOle(Color.Lime)
                        Case Is = 2, 6
                            axiplotX.Channel(idx).Color = ToOle(Color.Aqua)
                        Case Is = 3, 7
                            axiplotX.Channel(idx).Color = ToOle(Color.Yellow)
                        Case Is = 8
                            axiplotX.Channel(idx).Color = ToOle(Color.Purple)
                        Case Is = 9
                            axiplotX.Channel(idx).Color = ToOle(Color.Brown)
                    End Select
                Next idx

            Case Is = 6
                For idx As Integer = 0 To num_Variables - 1
                    Select Case idx
                        Case Is = 0, 6
                            axiplotX.Channel(idx).Color = ToOle(Color.Red)
                        Case Is = 1, 7
                            axiplotX.Channel(idx).Color = ToOle(Color.Lime)
                        Case Is = 2, 8
                            axiplotX.Channel(idx).Color = ToOle(Color.Aqua)
                        Case Is = 3, 9
                            axiplotX.Channel(idx).Color = ToOle(Color.Yellow)
                        Case Is = 4, 10
                            axiplotX.Channel(idx).Color = ToOle(Color.Orange)
                        Case Is = 5, 11
                            axiplotX.Channel(idx).Color = ToOle(Color.LightBlue)
                        Case Is = 12
                            axiplotX.Channel(idx).Color = ToOle(Color.Purple)
                        Case Is = 13
                            axiplotX.Channel(idx).Color = ToOle(Color.Brown)
                    End Select
                Next idx

            Case Is = 7
                For idx As Integer = 0 To num_Variables - 1
                    Select Case idx
                        Case Is = 0, 7
                            axiplotX.Channel(idx).Color = ToOle(Color.Red)
                        Case Is = 1, 8
                            axiplotX.Channel(idx).Color = ToOle(Color.Lime)
                        Case Is = 2, 9
                            axiplotX.Channel(idx).Color = ToOle(Color.Aqua)
                        Case Is = 3, 10
                            axiplotX.Channel(idx).Color = ToOle(Color.Yellow)
                        Case Is = 4, 11
                            axiplotX.Channel(idx).Color = ToOle(Color.Orange)
                        Case Is = 5, 12
                            axiplotX.Channel(idx).Color = ToOle(Color.LightBlue)
                        Case Is = 6, 13
                            axiplotX.Channel(idx).Color = ToOle(Color.LightYellow)
                        Case Is = 14
                            axiplotX.Channel(idx).Color = ToOle(Color.Purple)
                        Case Is = 15
                            axiplotX.Channel(idx).Color = ToOle(Color.Brown)
                    End Select
                Next idx

            Case Is = 8
                For idx As Integer = 0 To num_Variables - 1
                    Select Case idx
                        Case Is = 0, 8
                            axiplotX.Channel(idx).Color = ToOle(Color.Red)
                        Case Is = 1, 9
                            axiplotX.Channel(idx).Color = ToOle(Color.Lime)
                        Case Is = 2, 10
                            axiplotX.Channel(idx).Color = ToOle(Color.Aqua)
                        Case Is = 3, 11
                            axiplotX.Channel(idx).Color = ToOle(Color.Yellow)
                        Case Is = 4, 12
                            axiplotX.Channel(idx).Color = ToOle(Color.Orange)
                        Case Is = 5, 13
                            axiplotX.Channel(idx).Color = ToOle(Color.LightBlue)
                        Case Is = 6, 14
                            axiplotX.Channel(idx).Color = ToOle(Color.LightYellow)
                        Case Is = 7, 15
                            axiplotX.Channel(idx).Color = ToOle(Color.Teal)
                        Case Is = 16
                            axiplotX.Channel(idx).Color = ToOle(Color.Purple)
                        Case Is = 17
                            axiplotX.Channel(idx).Color = ToOle(Color.Brown)
                    End Select
                Next idx

            Case Is = 9
                For idx As Integer = 0 To num_Variables - 1
                    Select Case idx
                        Case Is = 0, 9
                            axiplotX.Channel(idx).Color = ToOle(Color.Red)
                        Case Is = 1, 10
                            axiplotX.Channel(idx).Color = ToOle(Color.Lime)
                        Case Is = 2, 11
                            axiplotX.Channel(idx).Color = ToOle(Color.Aqua)
                        Case Is = 3, 12
                            axiplotX.Channel(idx).Color = ToOle(Color.Yellow)
                        Case Is = 4, 13
                            axiplotX.Channel(idx).Color = ToOle(Color.Orange)
                        Case Is = 5, 14
                            axiplotX.Channel(idx).Color = ToOle(Color.LightBlue)
                        Case Is = 6, 15
                            axiplotX.Channel(idx).Color = ToOle(Color.LightYellow)
                        Case Is = 7, 16
                            axiplotX.Channel(idx).Color = ToOle(Color.Teal)
                        Case Is = 8, 17
                            axiplotX.Channel(idx).Color = ToOle(Color.Green)
                        Case Is = 18
                            axiplotX.Channel(idx).Color = ToOle(Color.Purple)
                        Case Is = 19
                            axiplotX.Channel(idx).Color = ToOle(Color.Brown)
                    End Select
                Next idx
        End Select
    End Sub

    ''' <summary>
    ''' Clears every existing annotation, then adds one per element of star_idx, each tied to
    ''' channel chl_idx by name. A zero-length array has UBound -1, so it only clears. X is set
    ''' directly from the array values, so the caller must supply positions in x-axis units.
    ''' </summary>
    Public Sub AddVerticalLines(ByVal axiplot As AxiPlotLibrary.AxiPlotX, ByVal chl_idx As Integer, ByVal star_idx() As Integer)
        Dim annotation_idx As Integer

        axiplot.RemoveAllAnnotations()
        For idx As Integer = 0 To UBound(star_idx)
            annotation_idx = axiplot.AddAnnotation()
            With axiplot.Annotation(annotation_idx)
                ' The numeric casts pass the library's enum values by number.
                .Reference = CType(1, iPlotLibrary.TxiPlotReferenceType)
                .Style = CType(3, iPlotLibrary.TxiPlotAnnotationStyle)
                .PenColor = ToOle(Color.White)
                .PenStyle = CType(0, iPlotLibrary.TxPenStyle)
                .PenWidth = 1
                .BrushStyle = CType(3, iPlotLibrary.TxBrushStyle)
                .ChannelName = axiplot.Channel(chl_idx).Name
                .X = star_idx(idx)
            End With
        Next idx

    End Sub

    ''' <summary>
    ''' Replaces all limits on the plot with one line at peak_val, measured on Y axis peak_axisNum
    ''' against X axis 0. The user can move the line, and the toolbar is switched into select mode
    ''' so it can be dragged. Any exception abandons the rest silently; by then RemoveAllLimits may
    ''' already have run, leaving the plot with no limit.
    ''' </summary>
    Public Sub addPeakLine(ByRef XPlot As AxiPlotLibrary.AxiPlotX, ByVal peak_axisNum As Integer, ByVal peak_val As Integer)
        Dim limit_idx As Integer

        Try
            XPlot.RemoveAllLimits()
            limit_idx = XPlot.AddLimit()
            With XPlot.Limit(limit_idx)
                .Style = CType(1, iPlotLibrary.TxiPlotLimitStyle)
                .XAxisName = XPlot.XAxis(0).Name
                .YAxisName = XPlot.YAxis(peak_axisNum).Name
                .Line1Position = peak_val
                .LineStyle = CType(0, iPlotLibrary.TxPenStyle)
                .LineWidth = 1
                .Color = ToOle(Color.Yellow)
                .Visible = True
                .UserCanMove = True
            End With
            If (XPlot.ToolBar(0).SelectActive <> True) Then XPlot.ToolBar(0).DoButtonClickSelect()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Takes the mark column from GetVariables at 52 for single layouts or 89 for twin ones, which
    ''' is the last index getDataValues fills for each layout. Nothing is drawn when that column
    ''' does not exist.
    ''' </summary>
    Public Sub GetMark(ByVal plotx As AxiPlotLibrary.AxiPlotX, ByVal mark_axis_idx As Integer)
        Dim mark_Data As DrawData.data_struct

        If RawData1.IsTwin = False Then
            mark_Data = RawData1.GetVariables(52)
        Else
            mark_Data = RawData1.GetVariables(89)
        End If
        If mark_Data.exist = False Then Exit Sub
        DrawMarkChannel(plotx, mark_Data, mark_axis_idx)

    End Sub

    ''' <summary>
    ''' Adds a "MARK" channel that shows markers only, with no trace line. It adds exactly one point
    ''' per record, either null or real, so the record index idx is also the point index that
    ''' DataMarkerStyle(idx) addresses.
    ''' </summary>
    Private Sub DrawMarkChannel(ByVal plotx As AxiPlotLibrary.AxiPlotX, ByVal markData As DrawData.data_struct, ByVal mark_axis_idx As Integer)
        Dim mark_ch_idx As Integer
        Dim ch As iPlotLibrary.iPlotChannelX

        mark_ch_idx = plotx.AddChannel()
        ch = plotx.Channel(mark_ch_idx)

        ' With the hidden axis fixed at 0 to 100, every mark is drawn at y = 0, along the bottom
        ' edge of the plot area.
        plotx.YAxis(mark_axis_idx).Min = 0
        plotx.YAxis(mark_axis_idx).Span = 100
        plotx.YAxis(mark_axis_idx).Visible = False
        ch.TraceVisible = False
        ch.Visible = True
        ch.VisibleInLegend = True
        ch.MarkersVisible = True
        ch.MarkersAllowIndividual = True
        ch.MarkersSize = 4
        ch.Name = "MARK"
        ch.TitleText = "MARK"
        ch.Color = ToOle(Color.Yellow)
        ch.XAxisName = plotx.XAxis(0).Name
        ch.YAxisName = plotx.YAxis(mark_axis_idx).Name

        For idx As Long = 0 To RawData1.GetTotalRec - 1
            ' A value of 0 adds a null point, which leaves a gap with no marker. Any other value
            ' adds a point whose marker style depends on the value: 1, then 2 or 4, then 3 or 5.
            ' Other nonzero values keep the default marker.
            Select Case markData.data(idx)
                Case 0
                    ' The x value comes from RawData1's default indexer when AddFlight is set;
                    ' otherwise it comes from GetTIME, or from GetTimeS when ShowSeconds is on.
                    ' EnableMainMenu resets ShowSeconds.
                    If AddFlight = False Then
                        If ShowSeconds = False Then
                            ch.AddXNull(RawData1.GetTIME(idx))
                        Else
                            ch.AddXNull(RawData1.GetTimeS(idx))
                        End If
                    Else
                        ch.AddXNull(RawData1(idx))
                    End If
                Case Else
                    If AddFlight = False Then
                        If ShowSeconds = False Then
                            ch.AddXY(RawData1.GetTIME(idx), 0)
                        Else
                            ch.AddXY(RawData1.GetTimeS(idx), 0)
                        End If
                    Else
                        ch.AddXY(RawData1(idx), 0)
                    End If
                    Select Case markData.data(idx)
                        Case 1
                            ch.DataMarkerStyle(idx) = CType(6, iPlotLibrary.TxiPlotMarkerStyle)
                        Case 4, 2
                            ch.DataMarkerStyle(idx) = CType(8, iPlotLibrary.TxiPlotMarkerStyle)
                        Case 5, 3
                            ch.DataMarkerStyle(idx) = CType(7, iPlotLibrary.TxiPlotMarkerStyle)

                    End Select

            End Select
        Next idx

    End Sub

    ''' <summary>
    ''' Trailing moving average: entry i is the mean of data_arr(i-points+1) through data_arr(i),
    ''' rounded to decplaces. The result has RawData1.GetTotalRec entries, whatever the length of
    ''' data_arr. Example, points 3 and data 1, 2, 3, 4: result is S, S, 2, 3, where S is the
    ''' 2*10^200 marker. Math.Round rounds halves to even, so with points 2 and decplaces 0, values
    ''' 2 and 3 average 2.5 and give 2.
    ''' </summary>
    Public Function CalMoveAvg(ByVal data_arr As Double(), ByVal points As Integer, Optional ByVal decplaces As Integer = 0) As Double()
        Dim avg_arr(RawData1.GetTotalRec - 1) As Double
        Dim idx, ov_idx As Integer
        Dim avg_tmp As Double
        Dim overlap_chk As Boolean

        ' The upper bound keeps idx+points-1 at or below the last record index.
        For idx = 0 To CInt(RawData1.GetTotalRec - 1 - (points - 1))
            avg_tmp = 0
            overlap_chk = False
            For ov_idx = 0 To CInt(points - 1)
                ' Only an exact match with the marker counts. Any window containing it produces
                ' the marker rather than an average.
                If data_arr(idx + ov_idx) = 2 * 10 ^ 200 Then   'Overflow
                    avg_arr(idx + points - 1) = 2 * 10 ^ 200
                    overlap_chk = True
                Else
                    avg_tmp = avg_tmp + data_arr(idx + ov_idx)
                End If
            Next ov_idx
            If overlap_chk Then
                avg_arr(idx + points - 1) = 2 * 10 ^ 200
            Else
                avg_arr(idx + points - 1) = Math.Round(avg_tmp / points, decplaces)
            End If
        Next idx

        ' The first points-1 entries have no full window, so they get the marker; with points 1
        ' this loop does not run.
        For idx = 0 To (points - 1) - 1
            avg_arr(idx) = 2 * 10 ^ 200
        Next idx

        Return avg_arr
    End Function

    ''' <summary>
    ''' Twin data restores RightGraph1 and SummaryTwin1; single data restores Summary1 instead.
    ''' </summary>
    Public Sub SetWindowsNormal()
        RawData1.WindowState = System.Windows.Forms.FormWindowState.Normal
        Graph1.WindowState = System.Windows.Forms.FormWindowState.Normal
        OptionGraph1.WindowState = System.Windows.Forms.FormWindowState.Normal
        If RawData1.IsTwin Then
            RightGraph1.WindowState = System.Windows.Forms.FormWindowState.Normal
            SummaryTwin1.WindowState = System.Windows.Forms.FormWindowState.Normal
        Else
            Summary1.WindowState = System.Windows.Forms.FormWindowState.Normal
        End If
    End Sub

    ''' <summary>
    ''' flg switches most menus and the toolbar. Print is always turned off here and is turned on
    ''' only through ActivePrint.
    ''' </summary>
    Public Sub EnableMainMenu(ByVal flg As Boolean)
        MainForm.menuFile.Enabled = flg
        MainForm.menuGraphs.Enabled = flg
        MainForm.menuData.Enabled = flg
        MainForm.ToolBar1.Enabled = flg
        MainForm.menuFilePrint.Enabled = False
        MainForm.menuView.Enabled = flg
        MainForm.menuViewTitle.Checked = True
        MainForm.menuSummary.Enabled = flg
        MainForm.menuEditData.Enabled = flg

        ' Without AddFlight, Edit Data stays off and the display returns to H:M:S with ShowSeconds
        ' False, so later plotting uses GetTIME. With AddFlight, the time-format menu is off and
        ' Edit Data follows flg, overriding the assignment above.
        If AddFlight = False Then
            MainForm.menuEditData.Enabled = False
            MainForm.menuTFormat.Enabled = flg
            MainForm.menuSeconds.Enabled = flg
            MainForm.menuHMS.Enabled = flg
            MainForm.menuSeconds.Checked = False
            MainForm.menuHMS.Checked = True
            ShowSeconds = False
        Else
            MainForm.menuEditData.Enabled = flg
            MainForm.menuTFormat.Enabled = False
        End If
        If PlotDB Then
            MainForm.menuNewFile.Enabled = False
        Else
            MainForm.menuNewFile.Enabled = True
        End If

        ' Preferences are reloaded on every call, so the AutoUpdate check mark reflects the stored
        ' setting.
        EZP.Load()
        If EZP.Prefs.AutoUpdate Then
            MainForm.mnuHelpAutoUpdate.Checked = True
        Else
            MainForm.mnuHelpAutoUpdate.Checked = False
        End If


    End Sub

    Public Sub ActivePrint(ByVal flg As Boolean)
        MainForm.menuFilePrint.Enabled = flg
    End Sub


    Public ClickImport As Boolean
    ''' <summary>
    ''' Three point counts and three click flags that InitMoveAvgFlg resets together.
    ''' </summary>
    Public PlotPoints As Integer, RPlotPoints As Integer, OplotPoints As Integer
    Public PlotMoveClick As Boolean, RPlotMoveClick As Boolean, OPlotMoveClick As Boolean
    Public Sub InitMoveAvgFlg()
        PlotPoints = 0
        RPlotPoints = 0
        OplotPoints = 0
        PlotMoveClick = False
        RPlotMoveClick = False
        OPlotMoveClick = False
    End Sub

    ''' <summary>
    ''' An exception stops at that channel, so the channels already updated keep the new width.
    ''' </summary>
    Public Sub UpdateLineWeight(ByRef XPlot As AxiPlotLibrary.AxiPlotX, ByVal weight As Integer)
        Try
            For i As Integer = 0 To XPlot.ChannelCount - 1
                XPlot.Channel(i).TraceLineWidth = weight
            Next i
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Clears the existing row selection, makes row idx current, scrolls the grid, then selects row
    ''' idx. idx must be a valid row index of dgvCsvsheet.
    ''' </summary>
    Public Sub  HighlightDataRow(ByVal idx As Integer)
        Dim max_row As Integer
        max_row = RawData1.dgvCsvsheet.Rows.Count
        For i As Integer = 0 To max_row - 1
            If RawData1.dgvCsvsheet.Rows(i).Selected Then
                RawData1.dgvCsvsheet.Rows(i).Selected = False
            End If
        Next i
        ' Mono's FirstDisplayedScrollingRowIndex does not scroll; making the row current does, once
        ' the grid has its window (Mono's grid fails to create it around a current row out of view).
        If RawData1.dgvCsvsheet.IsHandleCreated Then RawData1.dgvCsvsheet.CurrentCell = RawData1.dgvCsvsheet.Rows(idx).Cells(0)
        ' Keeps five rows above the target when possible: idx 20 puts row 15 at the top, and any
        ' idx up to 5 scrolls to row 0.
        If (idx - 5 > 0) Then
            RawData1.dgvCsvsheet.FirstDisplayedScrollingRowIndex = idx - 5
        Else
            RawData1.dgvCsvsheet.FirstDisplayedScrollingRowIndex = 0
        End If
        RawData1.dgvCsvsheet.Rows(idx).Selected = True
    End Sub

    ''' <summary>
    ''' Slot 0 serves the left plot and slot 1 the other, as chosen in displayHobs. The empty
    ''' strings fail conversion there, which leaves the label blank.
    ''' </summary>
    Public HobsFound() As Boolean = {False, False}
    Public StartHobbs() As String = {"", ""}
    Public EndHobbs() As String = {"", ""}
    Public DataEdited As Boolean = False

    ''' <summary>
    ''' Finds the x value of row idx: the index itself when AddFlight is set, otherwise DataX of
    ''' channel 0, falling back to channel 1 if that throws. PositionToPercent is multiplied by 100
    ''' before being set on the data cursor, and a negative result leaves the cursor where it is.
    ''' </summary>
    Private Sub SetCursorPosition(ByVal xplot As AxiPlotLibrary.AxiPlotX, ByVal idx As Integer)
        Dim cur_position As Double
        Dim dataX As Double
        If AddFlight Then
            dataX = idx
        Else
            Try
                dataX = xplot.Channel(0).DataX(idx)
            Catch ex As Exception
                dataX = xplot.Channel(1).DataX(idx)
            End Try
        End If
        cur_position = xplot.XAxis(0).PositionToPercent(dataX) * 100
        If cur_position < 0 Then Exit Sub
        xplot.DataCursor(0).Pointer1Position = cur_position
        xplot.Refresh()
    End Sub


    ''' <summary>
    ''' An exception on one graph skips the graphs after it. RightGraph1 is updated only for twin
    ''' data.
    ''' </summary>
    Public Sub ChangeGraphCursorPosition(ByVal idx As Integer)
        Try
            SetCursorPosition(Graph1.AxiPlotX1, idx)
            SetCursorPosition(OptionGraph1.AxiPlotX1, idx)
            If RawData1.IsTwin Then
                SetCursorPosition(RightGraph1.AxiPlotX1, idx)
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' The x value from whichever graph raised the event is turned into a grid row by RawData1.
    ''' That row is then sent back to every graph, so the source graph also snaps to the row's exact
    ''' x. The Long index narrows implicitly to Integer under Option Strict Off.
    ''' </summary>
    Private Sub Graph_movecursor(ByVal x_value As Double) Handles OptionGraph1.MoveCursor, Graph1.MoveCursor, RightGraph1.MoveCursor
        Dim idx As Long
        idx = RawData1.highlightCsvsheetByvalue(x_value)
        ChangeGraphCursorPosition(idx)
    End Sub

    ''' <summary>
    ''' Trace widths saved by beforePrintSetting, one per channel, for afterPrintSetting to restore.
    ''' </summary>
    Public chl_width() As Integer
    Public PlotDB As Boolean

    ''' <summary>
    ''' cur_obj is late bound, which Option Strict Off permits. Black-on-white colours, 2-pixel
    ''' traces and a negative x-label margin are applied for printing, and the old widths are stored
    ''' in chl_width first.
    ''' </summary>
    Public Sub beforePrintSetting(ByVal cur_obj As Object)    'cur_obj: AxiplotX
        Dim idx As Integer, chl_cnt As Integer

        cur_obj.BackGroundColor = Color.White
        switchColor(cur_obj, Color.Black)

        chl_cnt = cur_obj.ChannelCount
        ReDim chl_width(chl_cnt - 1)
        For idx = 0 To chl_cnt - 1
            chl_width(idx) = cur_obj.get_Channel(idx).TraceLineWidth
            cur_obj.get_Channel(idx).TraceLineWidth = 2
        Next idx
        cur_obj.get_xAxis(0).LabelsMargin = -1.5
    End Sub

    ''' <summary>
    ''' Restores fixed white-on-black colours rather than any saved ones. It relies on chl_width
    ''' from the last beforePrintSetting and on the channel count being unchanged since then.
    ''' </summary>
    Public Sub afterPrintSetting(ByVal cur_obj As Object)    'cur_obj: AxiplotX
        Dim idx As Integer, chl_cnt As Integer


        cur_obj.BackGroundColor = Color.Black
        switchColor(cur_obj, Color.White)

        chl_cnt = cur_obj.ChannelCount

        For idx = 0 To chl_cnt - 1
            cur_obj.get_Channel(idx).TraceLineWidth = chl_width(idx)
        Next idx
        cur_obj.get_xAxis(0).LabelsMargin = 0
    End Sub

    ''' <summary>
    ''' X axis 0 and Y axes 0 and 1 are always recoloured. Y axes 2 and 3 are attempted inside Try,
    ''' so a plot with fewer axes stops partway through them, and the title and legend are still
    ''' coloured. The chart title takes the Color value as it is; every other property gets the OLE
    ''' value converted to UInt32.
    ''' </summary>
    Public Sub switchColor(ByVal cur_obj As Object, ByVal val_color As Object)    'cur_obj: AxiplotX
        cur_obj.get_XAxis(0).LabelsFontColor = ToUInt32(ToOle(val_color))
        cur_obj.get_XAxis(0).TitleFontColor = ToUInt32(ToOle(val_color))
        cur_obj.get_XAxis(0).ScaleLinesColor = ToUInt32(ToOle(val_color))

        cur_obj.get_YAxis(0).LabelsFontColor = ToUInt32(ToOle(val_color))
        cur_obj.get_YAxis(0).TitleFontColor = ToUInt32(ToOle(val_color))
        cur_obj.get_YAxis(0).ScaleLinesColor = ToUInt32(ToOle(val_color))

        cur_obj.get_YAxis(1).LabelsFontColor = ToUInt32(ToOle(val_color))
        cur_obj.get_YAxis(1).TitleFontColor = ToUInt32(ToOle(val_color))
        cur_obj.get_YAxis(1).ScaleLinesColor = ToUInt32(ToOle(val_color))

        Try
            cur_obj.get_YAxis(2).LabelsFontColor = ToUInt32(ToOle(val_color))
            cur_obj.get_YAxis(2).TitleFontColor = ToUInt32(ToOle(val_color))
            cur_obj.get_YAxis(2).ScaleLinesColor = ToUInt32(ToOle(val_color))

            cur_obj.get_YAxis(3).LabelsFontColor = ToUInt32(ToOle(val_color))
            cur_obj.get_YAxis(3).TitleFontColor = ToUInt32(ToOle(val_color))
            cur_obj.get_YAxis(3).ScaleLinesColor = ToUInt32(ToOle(val_color))
        Catch ex As Exception
            Exit Try
        End Try
        cur_obj.TitleFontColor = val_color
        cur_obj.get_Legend(0).FontColor = ToUInt32(ToOle(val_color))
    End Sub

    ''' <summary>
    ''' Copies named columns from the grid into GetVariables, using indexes 0 to 89 from Twin_Title
    ''' for twin data and 0 to 52 from Single_Title otherwise. The title array must therefore have
    ''' at least max_idx+1 entries.
    ''' </summary>
    Public Sub getDataValues()
        Dim max_idx As Integer
        Dim titleArr() As String
        Dim readDataArr As DrawData.data_struct

        If RawData1.IsTwin Then
            max_idx = 89
            titleArr = Twin_Title
        Else
            max_idx = 52
            titleArr = Single_Title
        End If

        For idx As Integer = 0 To max_idx
            readDataArr = RawData1.GetColData(titleArr(idx))
            RawData1.GetVariables(idx) = readDataArr
            ' DoEvents keeps the window responsive during the copy, but other events can run while
            ' the table is only partly filled.
            Application.DoEvents()
        Next idx
    End Sub

End Module
End Namespace
