' Charts one engine's trend data (the left engine when RawData1 reports a twin) as a multi-channel
' line plot and keeps it in step with the main window. Plot loads the series and calls setChart,
' which sets up the X axis and two Y axes, fills each channel sample by sample, tracks the largest
' value and raises MoveCursor with the starting cursor position. The moving-average button builds
' smoothed copies of the series and passes them to rePlot, which redraws with the same axis
' mapping. Zoom history is kept in three parallel arrays indexed by zoom_idx, and Y-axis ranges
' are written to and read from Mlimit.CFG.
Imports System.ComponentModel
Imports System.IO
Namespace EzTrends
Public Class Graph
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Carries the data cursor's X value so Main can follow the cursor; raised after setChart and
    ''' when a cursor click lands on a new position.
    ''' </summary>
    Public Event MoveCursor(ByVal value As Double) 'notify Main

    ''' <summary>
    ''' Points per moving-average window, taken from PlotPoints after the dialog closes; 0 means
    ''' plot the raw series.
    ''' </summary>
    Public movePoint As Integer ' do moving average xx points
    Private moveArr As ArrayList ' array store moving average data
    Private cur_cylnum As Integer  'currunt cylinder number
    Private num_variables As Integer
    Private total_rec As Long
    ''' <summary>
    ''' Index of the currently highlighted channel; 100 is the starting value and is read as
    ''' "nothing highlighted yet".
    ''' </summary>
    Private pre_idx As Integer = 100

    Public dataSeries As ArrayList
    Private plot_title As String
    ''' <summary>
    ''' One saved axis range (min and span) for the zoom-back stack.
    ''' </summary>
    Private Structure axis_parm
        Dim min As Double
        Dim span As Double
    End Structure
    ''' <summary>
    ''' Each array holds indices 0 to 50, so 51 zoom states can be stacked; the same zoom_idx
    ''' indexes all three.
    ''' </summary>
    Dim x_parm(50) As axis_parm
    Dim y1_parm(50) As axis_parm
    Dim y2_parm(50) As axis_parm

    ''' <summary>
    ''' Set by setChart while it scans every sample, and used afterwards to place the peak line.
    ''' </summary>
    Dim peak_idx As Integer
    Dim peak_val As Double
    Dim peak_axisNum As Integer
    Dim peak_name As String
    Dim zoom_idx As Integer = 0
    ''' <summary>
    ''' Starts at -1 so the first cursor click normally counts as a move and notifies Main.
    ''' </summary>
    Dim OldCursorPos As Double = -1
    Dim showDataPoint As Boolean = False

    ' Constants
    Const MARK_AXIS As Integer = 2

    ''' <summary>
    ''' Refreshes the cached record and channel counts before setChart reads them, so call this, not
    ''' setChart, after RawData1 changes.
    ''' </summary>
    Public Sub Plot()
        cur_cylnum = RawData1.Cyl_Num
        total_rec = RawData1.GetTotalRec
        If Not RawData1.IsTwin Then
            dataSeries = RawData1.GetPlotDataSeries("main")
        Else
            dataSeries = RawData1.GetPlotDataSeries("left")
        End If
        num_variables = dataSeries.Count
        setChart()
        GetMark(AxiPlotX1, MARK_AXIS)
    End Sub

    Private Sub Graph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The moving-average redraw only builds time-based X values, so the button is hidden when
        ' AddFlight plots by data index.
        If Not AddFlight Then
            btMove.Visible = True
        Else
            btMove.Visible = False
        End If
        Plot()

    End Sub
    ''' <summary>
    ''' Rebuilds the whole chart from dataSeries: clears the channels, sets titles and axis ranges,
    ''' adds one channel per series, then colours the lines, draws the peak line and notifies Main
    ''' of the cursor.
    ''' </summary>
    Private Sub setChart()
        Dim i As Integer
        Dim x As Long
        Dim m As Double
        AxiPlotX1.RemoveAllChannels()
        plot_title = getPlotTitle()
        If Not RawData1.IsTwin Then
            AxiPlotX1.TitleText = plot_title
        Else
            AxiPlotX1.TitleText = "Left Engine  " + plot_title
        End If
        displayHobs(AxiPlotX1, "left")

        Dim tmp_path As String = Path.Combine(Application.StartupPath, "Mlimit.CFG")
        Dim n_YMinSpan() As Integer
        ' Indices 0 and 1 are the left Y axis min and span, 2 and 3 the right Y axis min and span,
        ' in the same order that OnYAxisMinSpanChange writes them.
        n_YMinSpan = getYMinSpan(tmp_path)

        Dim total_seconds As Int64
        If Not AddFlight Then
            If Not ShowSeconds Then
                ' The date-time axis counts in days, so its span is seconds divided by 86400; for
                ' example 3600 seconds gives a span of about 0.0417.
                AxiPlotX1.XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfDateTime
                AxiPlotX1.XAxis(0).DateTimeFormat = "hh:mm:ss"
                AxiPlotX1.XAxis(0).Min = RawData1.GetTIME(0)
                total_seconds = RawData1.CalculateTotalSeconds()
                AxiPlotX1.XAxis(0).Span = 1 / (24 * 60 * 60) * total_seconds
                AxiPlotX1.XAxis(0).Title = "TIME"
            Else
                AxiPlotX1.XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfValue
                AxiPlotX1.XAxis(0).Min = 0
                ' In seconds mode the axis starts at 0 and ends at the seconds value of the last
                ' record.
                AxiPlotX1.XAxis(0).Span = RawData1.GetTimeS(total_rec - 1)
                AxiPlotX1.XAxis(0).Title = "SECONDS"
                AxiPlotX1.XAxis(0).LabelsPrecision = 0
            End If
        Else
            ' With AddFlight the X axis is the record index, so for 500 records it runs from 0 to
            ' 500.
            AxiPlotX1.XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfValue
            AxiPlotX1.XAxis(0).Min = 0
            AxiPlotX1.XAxis(0).Span = total_rec
            AxiPlotX1.XAxis(0).Title = "DATA INDEX"
            AxiPlotX1.XAxis(0).LabelsPrecision = 0
        End If

        AxiPlotX1.YAxis(0).TrackingEnabled = False
        AxiPlotX1.YAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfValue
        AxiPlotX1.YAxis(0).Min = n_YMinSpan(0)
        AxiPlotX1.YAxis(0).Span = n_YMinSpan(1)
        If cur_cylnum = 0 Then
            AxiPlotX1.YAxis(0).Title = "NP (RPM) or ITT ( º " + EngUnit + " ) "
        Else
            AxiPlotX1.YAxis(0).Title = "EGT or TIT ( º " + EngUnit + " ) "
        End If

        AxiPlotX1.YAxis(1).TrackingEnabled = False
        AxiPlotX1.YAxis(1).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfValue
        AxiPlotX1.YAxis(1).Min = n_YMinSpan(2)
        AxiPlotX1.YAxis(1).Span = n_YMinSpan(3)
        If cur_cylnum = 0 Then
            AxiPlotX1.YAxis(1).Title = "NG (RPM) or TORQ (TRQ)"
        Else
            AxiPlotX1.YAxis(1).Title = "CHT ( º " + EngUnit + " ) "
        End If
        ' A failure in one channel is swallowed by the outer Try, so the remaining channels are
        ' still drawn.
        For i = 0 To num_variables - 1
            Dim n As Integer
            n = AxiPlotX1.AddChannel
            Try
                AxiPlotX1.Channel(n).Name = dataSeries.Item(i).title
                AxiPlotX1.Channel(n).TitleText = dataSeries.Item(i).title
                AxiPlotX1.Channel(n).XAxisName = AxiPlotX1.XAxis(0).Name
                AxiPlotX1.Channel(i).TraceLineWidth = 1
                AxiPlotX1.Channel(i).MarkersSize = 0
                AxiPlotX1.Channel(i).MarkersVisible = False
                If Not RawData1.IsTwin Then
                    AxiPlotX1.Channel(i).TraceLineWidth = EZP.Prefs.SLineThickness
                Else
                    AxiPlotX1.Channel(i).TraceLineWidth = EZP.Prefs.TLineThickness
                End If
                ' With no cylinder count the series alternate between the axes: indices 0, 2, 4 go
                ' to the right Y axis and 1, 3, 5 to the left.
                If cur_cylnum = 0 Then ' single engine-hp or jet
                    If i Mod 2 = 0 Then
                        AxiPlotX1.Channel(n).YAxisName = AxiPlotX1.YAxis(1).Name
                    Else
                        AxiPlotX1.Channel(n).YAxisName = AxiPlotX1.YAxis(0).Name
                    End If
                Else ' twin or hp single turbine
                    ' Otherwise the second block of cur_cylnum series goes to the right Y axis;
                    ' with 6 cylinders that is indices 6 to 11, and the rest use the left axis.
                    If i >= cur_cylnum And i <= 2 * cur_cylnum - 1 Then
                        AxiPlotX1.Channel(n).YAxisName = AxiPlotX1.YAxis(1).Name
                    Else
                        AxiPlotX1.Channel(n).YAxisName = AxiPlotX1.YAxis(0).Name
                    End If
                End If
                For x = 0 To total_rec - 1
                    ' 2.0E+200 marks a missing sample; AddXNull records the X position with no
                    ' value, so the trace shows a gap there.
                    If dataSeries(i).data(x) = 2.0E+200 Then ' ignore null data
                        If Not AddFlight Then
                            If Not ShowSeconds Then
                                AxiPlotX1.Channel(n).AddXNull(RawData1.GetTIME(x))
                            Else
                                AxiPlotX1.Channel(n).AddXNull(RawData1.GetTimeS(x))
                            End If
                        Else
                            AxiPlotX1.Channel(n).AddXNull(RawData1(x))
                        End If
                    Else
                        Try
                            m = dataSeries(i).data(x)
                            ' Scans every sample of every channel. Because of >=, a later sample
                            ' wins a tie, and the peak line goes on the channel's Y axis.
                            If m <> 2.0E+200 And m >= peak_val Then
                                peak_val = m
                                peak_idx = i
                                If AxiPlotX1.Channel(n).YAxisName = AxiPlotX1.YAxis(1).Name Then
                                    peak_axisNum = 1
                                Else
                                    peak_axisNum = 0
                                End If
                                peak_name = dataSeries(i).title
                            End If
                        Catch ex As Exception

                        End Try
                        If Not AddFlight Then
                            If Not ShowSeconds Then
                                AxiPlotX1.Channel(n).AddXY(RawData1.GetTIME(x), dataSeries(i).data(x))
                            Else
                                AxiPlotX1.Channel(n).AddXY(RawData1.GetTimeS(x), dataSeries(i).data(x))
                            End If
                        Else
                            AxiPlotX1.Channel(n).AddXY(RawData1(x), dataSeries(i).data(x))
                        End If
                    End If
                Next

            Catch ex As Exception
            End Try

        Next
        ' Colours are assigned only after every channel exists, since they depend on the channel
        ' count and the cylinder layout.
        SetLineColor(AxiPlotX1, cur_cylnum, num_variables)
        If AddFlight Then
            ' With AddFlight, vertical lines are drawn at the record indices that
            ' RawData1.GetStarIndexArr returns.
            Dim values As Integer() = RawData1.GetStarIndexArr
            AddVerticalLines(AxiPlotX1, 0, values)
        End If
        AxiPlotX1.DataCursor(0).Visible = True
        ' The peak value is converted with CInt, so the line sits at the rounded value on the axis
        ' that holds the peak channel.
        addPeakLine(AxiPlotX1, peak_axisNum, CInt(peak_val))
        Try
            AxiPlotX1.DataCursor(0).Visible = True
            ' Sends the cursor's starting X to Main right after a redraw, so Main matches the new
            ' chart.
            Dim value As Double = AxiPlotX1.DataCursor(0).ValueX
            RaiseEvent MoveCursor(value) 'notify Main
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AxiPlotX1_OnPopupMenuChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnPopupMenuChannelEvent) Handles AxiPlotX1.OnPopupMenuChannel
        highlightChannel(sender, e.index)
    End Sub

    Private Sub AxiPlotX1_OnClickChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickChannelEvent) Handles AxiPlotX1.OnClickChannel
        highlightChannel(sender, e.index)
    End Sub
    ''' <summary>
    ''' A click on the highlighted channel toggles its width between 1 and 2; a click on another
    ''' channel resets the old one to 1 and sets the new one to 2. For example, channel 3 then 3
    ''' again ends at width 1, and 3 then 5 leaves only 5 at width 2.
    ''' </summary>
    Private Sub highlightChannel(ByVal cur_object As Object, ByVal cur_index As Integer)
        'if click the same channel twice or more, just toggle
        'the highlight and don't turn off previous selection
        If cur_index = pre_idx Then
            If cur_object.Channel(cur_index).TraceLineWidth = 2 Then
                cur_object.Channel(cur_index).TraceLineWidth = 1
            Else
                cur_object.Channel(cur_index).TraceLineWidth = 2
            End If
            GoTo ending
        End If

        'trun off previous highlight line
        If pre_idx <> 100 Then
            Try
                cur_object.Channel(pre_idx).TraceLineWidth = 1
            Catch ex As Exception

            End Try
        End If

        'turn on current selected highlight line
        cur_object.Channel(cur_index).TraceLineWidth = 2
ending:
        pre_idx = cur_index
    End Sub

    Private Sub AxiPlotX1_OnBeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnBeforePrint
        beforePrintSetting(sender)
    End Sub
    Private Sub AxiPlotX1_OnAfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnAfterPrint
        afterPrintSetting(sender)
    End Sub

    Private Sub AxiPlotX1_OnGotFocusChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnGotFocusChannelEvent) Handles AxiPlotX1.OnGotFocusChannel
        ' Any channel getting focus sends the data cursor back to reading all channels rather than
        ' only the focused one.
        AxiPlotX1.DataCursor(0).ChannelName = "<All>"
    End Sub

    Private Sub btMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMove.Click
        Dim My_Mdialog As New frmMAverageSelect
        ' These shared flags tell the dialog that the request comes from this plot, and the
        ' dialog's choice is then read from PlotPoints.
        PlotMoveClick = True
        RPlotMoveClick = False
        OPlotMoveClick = False

        My_Mdialog.ShowDialog(Me)
        movePoint = PlotPoints

        ' Each series is passed through CalMoveAvg and collected in moveArr, so the smoothed set
        ' has the same order and titles as dataSeries.
        If movePoint <> 0 Then
            Dim max_idx As Integer
            max_idx = num_variables - 1
            Dim i As Integer
            Dim dataStruct As DrawData.data_struct

            moveArr = New ArrayList()
            For i = 0 To max_idx
                dataStruct = CType(dataSeries.Item(i), DrawData.data_struct)
                dataStruct.data = CalMoveAvg(dataStruct.data, movePoint, 0)
                moveArr.Add(dataStruct)
            Next
        End If
        If movePoint = 0 Then
            rePlot(dataSeries)
        Else
            rePlot(moveArr)
        End If

    End Sub

    ''' <summary>
    ''' Redraws the channels from data_arr on the current axes, with no axis reset and no peak
    ''' search. It expects num_variables entries, each with total_rec samples.
    ''' </summary>
    Public Sub rePlot(ByVal data_arr As ArrayList)
        AxiPlotX1.RemoveAllChannels()
        ' The title records the averaging width, for example "( 5 Points Moving Average )"; twin
        ' titles are split over several lines.
        If movePoint <> 0 Then
            If Not RawData1.IsTwin Then

                AxiPlotX1.TitleText = plot_title + "( " + CStr(movePoint) + " Points Moving Average )"
            Else
                AxiPlotX1.TitleText = "Left Engine" + vbCrLf + plot_title + vbCrLf + "( " + CStr(movePoint) + " Points Moving Average )"

            End If

        Else
            If Not RawData1.IsTwin Then
                AxiPlotX1.TitleText = plot_title
            Else
                AxiPlotX1.TitleText = "Left Engine" + vbCrLf + plot_title
            End If

        End If
        Dim i As Integer
        Dim x As Integer


        For i = 0 To num_variables - 1
            Dim n As Integer
            n = AxiPlotX1.AddChannel
            AxiPlotX1.Channel(n).Name = data_arr.Item(i).title
            AxiPlotX1.Channel(n).TitleText = data_arr.Item(i).title
            AxiPlotX1.Channel(n).XAxisName = AxiPlotX1.XAxis(0).Name
            AxiPlotX1.Channel(i).TraceLineWidth = 1

            If cur_cylnum = 0 Then
                If i Mod 2 = 0 Then
                    AxiPlotX1.Channel(n).YAxisName = AxiPlotX1.YAxis(1).Name
                Else
                    AxiPlotX1.Channel(n).YAxisName = AxiPlotX1.YAxis(0).Name
                End If
            ElseIf i >= cur_cylnum And i <= 2 * cur_cylnum - 1 Then
                AxiPlotX1.Channel(n).YAxisName = AxiPlotX1.YAxis(1).Name
            Else
                AxiPlotX1.Channel(n).YAxisName = AxiPlotX1.YAxis(0).Name
            End If
            For x = 0 To total_rec - 1
                If data_arr(i).data(x) = 2.0E+200 Then
                    If Not ShowSeconds Then
                        AxiPlotX1.Channel(n).AddXNull(RawData1.GetTIME(x))
                    Else
                        AxiPlotX1.Channel(n).AddXNull(RawData1.GetTimeS(x))
                    End If
                Else
                    If Not ShowSeconds Then
                        AxiPlotX1.Channel(n).AddXY(RawData1.GetTIME(x), data_arr(i).data(x))
                    Else
                        AxiPlotX1.Channel(n).AddXY(RawData1.GetTimeS(x), data_arr(i).data(x))
                    End If
                End If
            Next
        Next
        SetLineColor(AxiPlotX1, cur_cylnum, num_variables)
        GetMark(AxiPlotX1, MARK_AXIS)

    End Sub

    Private Sub AxiPlotX1_OnToolBarButtonClick(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnToolBarButtonClickEvent) Handles AxiPlotX1.OnToolBarButtonClick
        ' Any toolbar button swaps a white background for black or black for white; any other
        ' background colour is left unchanged.
        If AxiPlotX1.BackGroundColor.Equals(Color.White) Then
            switchColor(sender, Color.Black)
        ElseIf AxiPlotX1.BackGroundColor.Equals(Color.Black) Then
            switchColor(sender, Color.White)

        End If
    End Sub


    Private Sub Graph_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Unless ClickImport is set, closing only hides the form, so the instance and its chart
        ' stay ready to be shown again.
        If Not ClickImport Then
            e.Cancel = True
            Me.Hide()
        Else
            e.Cancel = False

        End If
    End Sub

    Private Sub AxiPlotX1_OnBeforeZoomBox(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnBeforeZoomBoxEvent) Handles AxiPlotX1.OnBeforeZoomBox
        ' Once 51 states are stored, further zooms are not recorded, and zoom-back can only return
        ' as far as the stored states.
        If zoom_idx > UBound(x_parm) Then Exit Sub
        x_parm(zoom_idx).min = AxiPlotX1.XAxis(0).Min
        x_parm(zoom_idx).span = AxiPlotX1.XAxis(0).Span
        y1_parm(zoom_idx).min = AxiPlotX1.YAxis(0).Min
        y1_parm(zoom_idx).span = AxiPlotX1.YAxis(0).Span
        y2_parm(zoom_idx).min = AxiPlotX1.YAxis(1).Min
        y2_parm(zoom_idx).span = AxiPlotX1.YAxis(1).Span
        zoom_idx = zoom_idx + 1
    End Sub

    Private Sub btZoomBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btZoomBack.Click
        If zoom_idx > 0 Then
            ' Pops the most recent state, which holds the ranges from just before the last zoom
            ' box.
            zoom_idx = zoom_idx - 1
            AxiPlotX1.XAxis(0).Min = x_parm(zoom_idx).min
            AxiPlotX1.XAxis(0).Span = x_parm(zoom_idx).span
            AxiPlotX1.YAxis(0).Min = y1_parm(zoom_idx).min
            AxiPlotX1.YAxis(0).Span = y1_parm(zoom_idx).span
            AxiPlotX1.YAxis(1).Min = y2_parm(zoom_idx).min
            AxiPlotX1.YAxis(1).Span = y2_parm(zoom_idx).span

        End If

    End Sub



    ''' <summary>
    ''' Saves the current Y ranges, as whole numbers from CInt, to Mlimit.CFG as one line
    ''' "min:span:min:span". Output mode replaces the file, so setChart reads them back on the next
    ''' plot.
    ''' </summary>
    Private Sub AxiPlotX1_OnYAxisMinSpanChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnYAxisMinSpanChangeEvent) Handles AxiPlotX1.OnYAxisMinSpanChange
        Dim tmp_path As String
        Dim m_y0 As Integer
        Dim m_y1 As Integer
        Dim m_y2 As Integer
        Dim m_y3 As Integer
        Dim FileNum As Integer

        tmp_path = Path.Combine(Application.StartupPath, "Mlimit.CFG")
        m_y0 = CInt(AxiPlotX1.YAxis(0).Min)
        m_y1 = CInt(AxiPlotX1.YAxis(0).Span)
        m_y2 = CInt(AxiPlotX1.YAxis(1).Min)
        m_y3 = CInt(AxiPlotX1.YAxis(1).Span)
        FileNum = FreeFile()
        FileOpen(FileNum, tmp_path, OpenMode.Output, OpenAccess.Write)
        PrintLine(FileNum, CStr(m_y0) + ":" + CStr(m_y1) + ":" + CStr(m_y2) + ":" + CStr(m_y3))
        FileClose(FileNum)

    End Sub

    Private Sub AxiPlotX1_OnYAxisMinChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnYAxisMinChangeEvent) Handles AxiPlotX1.OnYAxisMinChange
        ' Any Y minimum change pins the third Y axis to start at 0.
        AxiPlotX1.YAxis(2).Min = 0
    End Sub



    Private Sub AxiPlotX1_OnClickDataCursor(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickDataCursorEvent) Handles AxiPlotX1.OnClickDataCursor
        Dim value As Double = AxiPlotX1.DataCursor(0).ValueX

        ' Main is notified only when the cursor has actually moved, so repeat clicks at the same X
        ' raise nothing.
        If value <> OldCursorPos Then
            OldCursorPos = value
            RaiseEvent MoveCursor(value) 'notify Main
        End If
    End Sub



    Private Sub AxiPlotX1_OnMouseMoveDataCursor(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnMouseMoveDataCursorEvent) Handles AxiPlotX1.OnMouseMoveDataCursor
        ' Cursor dragging is passed straight to MainForm.GetCursorPosition; MoveCursor is not
        ' raised here.
        MainForm.GetCursorPosition(AxiPlotX1)
    End Sub
End Class
End Namespace
