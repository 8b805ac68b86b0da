' Draws the right engine's trend chart on an iPlot control and lets the user zoom, highlight
' channels, smooth traces and move a data cursor. Plot pulls the cylinder count, record count and
' right-side series from RawData1, then calls setChart. setChart sets up the axes, adds one
' channel per series and raises MoveCursor with the cursor's X position. btMove_Click builds
' moving-average series and passes them to replot, which rebuilds the channels on the axes
' setChart already set. The zoom arrays form a bounded undo stack that OnBeforeZoomBox pushes and
' btZoomBack_Click pops, and Y-axis edits are saved to Mlimit.CFG for the next setChart to read.
Namespace EzTrends
Public Class RightGraph

    ''' <summary>
    ''' Index of the currently thickened channel. The value 100 means no channel is highlighted yet,
    ''' so highlightChannel skips resetting a previous channel on the first click.
    ''' </summary>
    Private pre_idx As Integer = 100
    Public movePoint As Integer
    Dim moveArr As ArrayList ' store the moving average data

    Dim cur_cylnum As Integer
    Dim total_rec As Long
    Dim plot_title As String
    Public dataSeries As ArrayList
    Dim num_variables As Integer

    ''' <summary>
    ''' Zoom history: entries 0 to 50, one for each of the most recent zoom boxes, indexed by zoom_idx.
    ''' </summary>
    Dim x_parm(50) As axis_parm
    Dim y1_parm(50) As axis_parm
    Dim y2_parm(50) As axis_parm
    Dim zoom_idx As Integer = 0

    Dim showDataPoint As Boolean = False
    ''' <summary>
    ''' Last X position sent by OnClickDataCursor. Starting at -1 lets the first click raise
    ''' MoveCursor.
    ''' </summary>
    Dim OldCursorPos As Double = -1

    ''' <summary>
    ''' Running maximum over every plotted value, with the series index, title and Y axis (0 or 1)
    ''' where it was found. addPeakLine draws it on that axis.
    ''' </summary>
    Dim peak_idx As Integer
    Dim peak_val As Double
    Dim peak_axisNum As Integer
    Dim peak_name As String

    'Define a delegate.
    Public Delegate Sub MoveCursorEventHandler(ByVal value As Double)

    ''' <summary>
    ''' Axis number passed to GetMark each time the channels are rebuilt.
    ''' </summary>
    Private Const MARK_AXIS As Integer = 2

    'Define the event.
    Public Event MoveCursor As MoveCursorEventHandler

    ''' <summary>
    ''' Minimum and span of one axis, saved as one zoom-history entry.
    ''' </summary>
    Private Structure axis_parm
        Dim min As Double
        Dim span As Double
    End Structure

    ''' <summary>
    ''' Rebuilds the whole chart from dataSeries and num_variables, so Plot must set those first. It
    ''' clears the channels, picks one of three X-axis modes, loads Y limits from Mlimit.CFG, then
    ''' adds one channel per series while tracking the peak value.
    ''' </summary>
    Private Sub setChart()
        Dim idx As Integer
        Dim file_path As String
        Dim i As Integer
        Dim ysi As Integer
        Dim raw_index As Long

        cur_cylnum = EzTrends.RawData1.Cyl_Num
        total_rec = EzTrends.RawData1.GetTotalRec

        AxiPlotX1.RemoveAllChannels()

        plot_title = getPlotTitle()
        Me.AxiPlotX1.TitleText = "Right Engine  " & plot_title

        displayHobs(Me.AxiPlotX1, "right")

        file_path = System.IO.Path.Combine(Application.StartupPath, "Mlimit.CFG")
        ' Items 0 and 1 are the min and span of Y axis 0, and items 2 and 3 those of Y axis 1.
        ' This is the same order OnYAxisMinSpanChange writes them.
        Dim ySpanArr() As Integer = getYMinSpan(file_path)

        ' Three X-axis modes: clock time for a single flight with seconds off, elapsed seconds
        ' when ShowSeconds is set, and record index when comparison flights are added. The same
        ' three-way choice picks each point's X value below, so the two must stay in step.
        If AddFlight = False Then
            If ShowSeconds = False Then

                AxiPlotX1.get_XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfDateTime
                AxiPlotX1.get_XAxis(0).DateTimeFormat = "hh:mm:ss"
                AxiPlotX1.get_XAxis(0).Min = EzTrends.RawData1.GetTIME(0)
                Dim tempSpan As Long
                tempSpan = EzTrends.RawData1.CalculateTotalSeconds()
                ' The date-time axis counts in days, so total seconds are scaled by 1/86400. For
                ' example, 3600 seconds gives a span of about 0.0417.
                AxiPlotX1.get_XAxis(0).Span = (1.1574074074074073E-05 * tempSpan)
                AxiPlotX1.get_XAxis(0).Title = "TIME"

            Else
                AxiPlotX1.get_XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfValue
                AxiPlotX1.get_XAxis(0).Min = 0
                ' The span ends at the elapsed-seconds value of the last record.
                AxiPlotX1.get_XAxis(0).Span = EzTrends.RawData1.GetTimeS(total_rec - 1)
                AxiPlotX1.get_XAxis(0).Title = "SECONDS"
                AxiPlotX1.get_XAxis(0).LabelsPrecision = 0
            End If
        Else
            AxiPlotX1.get_XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfValue
            AxiPlotX1.get_XAxis(0).Min = 0
            AxiPlotX1.get_XAxis(0).Span = total_rec
            AxiPlotX1.get_XAxis(0).Title = "DATA INDEX"
            AxiPlotX1.get_XAxis(0).LabelsPrecision = 0
        End If

        AxiPlotX1.get_YAxis(0).TrackingEnabled = False
        AxiPlotX1.get_YAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfValue
        AxiPlotX1.get_YAxis(0).Min = ySpanArr(0)
        AxiPlotX1.get_YAxis(0).Span = ySpanArr(1)
        ' A cylinder count of zero gives the NP/ITT and NG/torque titles; any other count gives
        ' EGT/TIT and CHT.
        If cur_cylnum = 0 Then
            AxiPlotX1.get_YAxis(0).Title = "NP (RPM) or ITT ( º " & EzTrends.EngUnit & " ) "
        Else
            AxiPlotX1.get_YAxis(0).Title = "EGT or TIT ( º " & EzTrends.EngUnit & " ) "
        End If

        AxiPlotX1.get_YAxis(1).TrackingEnabled = False
        AxiPlotX1.get_YAxis(1).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfValue
        AxiPlotX1.get_YAxis(1).Min = ySpanArr(2)
        AxiPlotX1.get_YAxis(1).Span = ySpanArr(3)
        If cur_cylnum = 0 Then
            AxiPlotX1.get_YAxis(1).Title = "NG (RPM) or TORQ (TRQ)"
        Else
            AxiPlotX1.get_YAxis(1).Title = "CHT ( º " & EzTrends.EngUnit & " ) "
        End If

        ysi = 0

        For i = ysi To num_variables - 1 Step 1
            idx = AxiPlotX1.AddChannel()
            AxiPlotX1.get_Channel(idx).Name = dataSeries(i).title
            AxiPlotX1.get_Channel(idx).TitleText = dataSeries(i).title
            AxiPlotX1.get_Channel(idx).XAxisName = AxiPlotX1.get_XAxis(0).Name

            If EzTrends.RawData1.IsTwin = False Then
                AxiPlotX1.get_Channel(idx).TraceLineWidth = EZP.Prefs.SLineThickness
            Else
                AxiPlotX1.get_Channel(idx).TraceLineWidth = EZP.Prefs.TLineThickness
            End If
            AxiPlotX1.get_Channel(i).MarkersVisible = False
            AxiPlotX1.get_Channel(i).MarkersSize = 0

            ' With no cylinders, even-numbered series go on Y axis 1 and odd ones on axis 0.
            ' Otherwise series cur_cylnum through 2*cur_cylnum-1 go on axis 1. With 6 cylinders,
            ' series 6 to 11 use axis 1, while 0 to 5 and 12 onward use axis 0. replot repeats
            ' this rule.
            If cur_cylnum = 0 Then
                If i Mod 2 = 0 Then
                    AxiPlotX1.get_Channel(idx).YAxisName = AxiPlotX1.get_YAxis(1).Name
                Else
                    AxiPlotX1.get_Channel(idx).YAxisName = AxiPlotX1.get_YAxis(0).Name
                End If
            ElseIf (i >= cur_cylnum And i <= (2 * cur_cylnum - 1)) Then
                AxiPlotX1.get_Channel(idx).YAxisName = AxiPlotX1.get_YAxis(1).Name
            Else
                AxiPlotX1.get_Channel(idx).YAxisName = AxiPlotX1.get_YAxis(0).Name
            End If

            For raw_index = 0 To EzTrends.RawData1.GetTotalRec - 1 Step 1
                ' A value of exactly 2.0E+200 is added as a null point, so the trace breaks there
                ' instead of drawing a line through it.
                If dataSeries(i).data(raw_index) = 2.0E+200 Then
                    If AddFlight = False Then
                        If ShowSeconds = False Then
                            AxiPlotX1.get_Channel(idx).AddXNull(EzTrends.RawData1.GetTIME(raw_index))
                        Else
                            AxiPlotX1.get_Channel(idx).AddXNull(EzTrends.RawData1.GetTimeS(raw_index))
                        End If
                    Else
                        AxiPlotX1.get_Channel(idx).AddXNull(EzTrends.RawData1(raw_index))
                    End If

                Else

                    Try
                        Dim temppeak As Double = dataSeries(i).data(raw_index)
                        ' The >= means that on a tie, the later sample or series becomes the peak.
                        ' Any exception while tracking is swallowed, so the point is still added
                        ' below.
                        If (temppeak <> 2.0E+200) And (temppeak >= peak_val) Then
                            peak_val = temppeak
                            peak_idx = i
                            If AxiPlotX1.get_Channel(idx).YAxisName = AxiPlotX1.get_YAxis(1).Name Then
                                peak_axisNum = 1
                            Else
                                peak_axisNum = 0
                            End If
                            peak_name = dataSeries(i).title
                        End If
                    Catch ex As Exception
                    End Try

                    If AddFlight = False Then
                        If ShowSeconds = False Then
                            AxiPlotX1.get_Channel(idx).AddXY(EzTrends.RawData1.GetTIME(raw_index), dataSeries(i).data(raw_index))
                        Else
                            AxiPlotX1.get_Channel(idx).AddXY(EzTrends.RawData1.GetTimeS(raw_index), dataSeries(i).data(raw_index))
                        End If
                    Else
                        AxiPlotX1.get_Channel(idx).AddXY(EzTrends.RawData1(raw_index), dataSeries(i).data(raw_index))
                    End If

                End If
            Next
        Next

        ' Colours and marks are applied only after every channel exists.
        setLineColor(Me.AxiPlotX1, cur_cylnum, num_variables)
        GetMark(Me.AxiPlotX1, MARK_AXIS)
        ' this part is to plot vertical line for comparison flights
        If AddFlight = True Then
            Dim tArr() As Integer

            ' Start index of each added flight, drawn as vertical lines on X axis 0 to separate
            ' the flights.
            tArr = EzTrends.RawData1.GetStarIndexArr

            AddVerticalLines(AxiPlotX1, 0, tArr)

        End If
        AxiPlotX1.get_DataCursor(0).Visible = True
        addPeakLine(AxiPlotX1, peak_axisNum, peak_val)

        ' Sending the cursor's starting X lets listeners line up with the new chart. A failure
        ' here is ignored and the chart stays drawn.
        Try
            AxiPlotX1.get_DataCursor(0).Visible = True

            Dim time As Double = AxiPlotX1.get_DataCursor(0).ValueX
            RaiseEvent MoveCursor(time)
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
    ''' Clicking the same channel again toggles its width between 1 and 2. Clicking a different
    ''' channel resets the previous one to width 1, ignoring any error, and sets the new one to 2.
    ''' These fixed widths replace the preference widths that setChart applied.
    ''' </summary>
    Private Sub highlightChannel(ByVal cur_object As Object, ByVal cur_index As Integer)
        If cur_index = pre_idx Then
            If cur_object.get_Channel(cur_index).TraceLineWidth = 2 Then
                cur_object.get_Channel(cur_index).TraceLineWidth = 1
            Else
                cur_object.get_Channel(cur_index).TraceLineWidth = 2
            End If

        Else
            If pre_idx <> 100 Then
                Try
                    cur_object.get_Channel(pre_idx).TraceLineWidth = 1
                Catch ex As Exception

                End Try
            End If
            cur_object.get_Channel(cur_index).TraceLineWidth = 2

        End If
        pre_idx = cur_index
    End Sub


    Private Sub AxiPlotX1_OnBeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnBeforePrint
        beforePrintSetting(sender)
    End Sub

    Private Sub AxiPlotX1_OnAfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnAfterPrint
        afterPrintSetting(sender)
    End Sub

    ''' <summary>
    ''' Marks the right plot as the requester before opening the selection dialog, then reads the
    ''' chosen count from RPlotPoints. A count of 0 redraws the raw dataSeries. Any other count
    ''' fills a new moveArr with each series' data passed through CalMoveAvg and redraws that.
    ''' </summary>
    Private Sub btMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMove.Click
        Dim MovingForm As New frmMAverageSelect
        Dim i As Integer
        Dim d As DrawData.data_struct

        PlotMoveClick = False
        RPlotMoveClick = True
        OPlotMoveClick = False

        MovingForm.ShowDialog(Me)
        movePoint = RPlotPoints

        If movePoint <> 0 Then
            moveArr = New ArrayList
            For i = 0 To num_variables - 1
                d = dataSeries(i)
                d.data = CalMoveAvg(d.data, movePoint, 0)
                moveArr.Add(d)

            Next i
        End If
        If movePoint = 0 Then
            Me.replot(dataSeries)
        Else
            Me.replot(moveArr)
        End If
    End Sub

    ''' <summary>
    ''' Redraws the channels from data_arr but takes their names from dataSeries, so data_arr must
    ''' hold num_variables series of total_rec values in the same order. Axis ranges and the peak
    ''' line from setChart are left as they are. X values follow only ShowSeconds, not AddFlight,
    ''' and the title shows the moving-average count when movePoint is not 0.
    ''' </summary>
    Public Sub replot(ByVal data_arr As ArrayList)
        Dim idx As Integer
        Dim raw_index As Long
        Dim i As Integer
        Dim ysi As Integer

        AxiPlotX1.RemoveAllChannels()
        If movePoint = 0 Then
            Me.AxiPlotX1.TitleText = "Right Engine" & vbCrLf & plot_title
        Else
            Me.AxiPlotX1.TitleText = "Right Engine" & vbCrLf & plot_title & vbCrLf & "( " & movePoint & " Points Moving Average )"
        End If

        ysi = 0

        For i = ysi To num_variables - 1 Step 1
            idx = AxiPlotX1.AddChannel()
            AxiPlotX1.get_Channel(idx).Name = dataSeries(i).title
            AxiPlotX1.get_Channel(idx).TitleText = dataSeries(i).title
            AxiPlotX1.get_Channel(idx).XAxisName = AxiPlotX1.get_XAxis(0).Name
            AxiPlotX1.get_Channel(i).TraceLineWidth = 1

            If cur_cylnum = 0 Then
                If i Mod 2 = 0 Then
                    AxiPlotX1.get_Channel(idx).YAxisName = AxiPlotX1.get_YAxis(1).Name
                Else
                    AxiPlotX1.get_Channel(idx).YAxisName = AxiPlotX1.get_YAxis(0).Name
                End If
            ElseIf (i >= cur_cylnum And i <= (2 * cur_cylnum - 1)) Then
                AxiPlotX1.get_Channel(idx).YAxisName = AxiPlotX1.get_YAxis(1).Name
            Else
                AxiPlotX1.get_Channel(idx).YAxisName = AxiPlotX1.get_YAxis(0).Name
            End If

            For raw_index = 0 To total_rec - 1 Step 1
                If data_arr(i).data(raw_index) = 2.0E+200 Then
                    If ShowSeconds = False Then
                        AxiPlotX1.get_Channel(idx).AddXNull(EzTrends.RawData1.GetTIME(raw_index))
                    Else
                        AxiPlotX1.get_Channel(idx).AddXNull(EzTrends.RawData1.GetTimeS(raw_index))
                    End If
                Else
                    If ShowSeconds = False Then
                        AxiPlotX1.get_Channel(idx).AddXY(EzTrends.RawData1.GetTIME(raw_index), data_arr(i).data(raw_index))
                    Else
                        AxiPlotX1.get_Channel(idx).AddXY(EzTrends.RawData1.GetTimeS(raw_index), data_arr(i).data(raw_index))
                    End If
                End If
            Next
        Next
        setLineColor(Me.AxiPlotX1, cur_cylnum, num_variables)
        GetMark(Me.AxiPlotX1, MARK_AXIS)

    End Sub

    ''' <summary>
    ''' When the select tool is active, every channel shows its markers. Every toolbar click also
    ''' swaps the background between white and black through switchColor; any other background
    ''' colour is left alone.
    ''' </summary>
    Private Sub AxiPlotX1_OnToolBarButtonClick(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnToolBarButtonClickEvent) Handles AxiPlotX1.OnToolBarButtonClick

        If Me.AxiPlotX1.get_ToolBar(0).SelectActive = True Then

            For i As Integer = 0 To num_variables - 1
                Me.AxiPlotX1.get_Channel(i).MarkersVisible = True
            Next

        End If
        If Me.AxiPlotX1.BackGroundColor.Equals(Color.White) Then
            switchColor(sender, Color.Black)
        ElseIf Me.AxiPlotX1.BackGroundColor.Equals(Color.Black) Then
            switchColor(sender, Color.White)

        End If
    End Sub

    ''' <summary>
    ''' Must run before setChart, because setChart reads dataSeries and num_variables, which are set
    ''' here.
    ''' </summary>
    Public Sub Plot()
        cur_cylnum = EzTrends.RawData1.Cyl_Num
        total_rec = EzTrends.RawData1.GetTotalRec
        dataSeries = EzTrends.RawData1.GetPlotDataSeries("right")
        num_variables = dataSeries.Count
        setChart()

    End Sub
    Private Sub RightGraph_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moving averages are offered only when no comparison flights are added; replot handles
        ' clock time and seconds only.
        If AddFlight = False Then
            btMove.Visible = True
        Else
            btMove.Visible = False
        End If
        Plot()
    End Sub


    ''' <summary>
    ''' Closing only hides the form unless ClickImport is set. The form and its chart state stay
    ''' alive for the next Show.
    ''' </summary>
    Private Sub RightGraph_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If ClickImport = False Then
            e.Cancel = True
            Me.Hide()
        Else
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' Saves the current ranges of all three axes before each zoom box. Entries 0 to 50 hold 51
    ''' states. When zoom_idx reaches 51, everything shifts down one, the oldest state is dropped,
    ''' zoom_idx becomes 50 and the new state goes in slot 50. zoom_idx then rises back to 51.
    ''' </summary>
    Private Sub AxiPlotX1_OnBeforeZoomBox(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnBeforeZoomBoxEvent) Handles AxiPlotX1.OnBeforeZoomBox
        If zoom_idx > UBound(x_parm) Then
            Array.Copy(x_parm, 1, x_parm, 0, UBound(x_parm))
            Array.Copy(y1_parm, 1, y1_parm, 0, UBound(y1_parm))
            Array.Copy(y2_parm, 1, y2_parm, 0, UBound(y2_parm))
            zoom_idx = UBound(x_parm)
        End If
        x_parm(zoom_idx).min = AxiPlotX1.get_XAxis(0).Min
        x_parm(zoom_idx).span = AxiPlotX1.get_XAxis(0).Span
        y1_parm(zoom_idx).min = AxiPlotX1.get_YAxis(0).Min
        y1_parm(zoom_idx).span = AxiPlotX1.get_YAxis(0).Span
        y2_parm(zoom_idx).min = AxiPlotX1.get_YAxis(1).Min
        y2_parm(zoom_idx).span = AxiPlotX1.get_YAxis(1).Span
        zoom_idx = zoom_idx + 1
    End Sub

    ''' <summary>
    ''' Pops the latest saved state and restores X and both Y axes together. At zoom_idx 0 nothing
    ''' is left to restore, so the click does nothing.
    ''' </summary>
    Private Sub btZoomBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btZoomBack.Click
        If zoom_idx > 0 Then
            zoom_idx = zoom_idx - 1
            AxiPlotX1.get_XAxis(0).Min = x_parm(zoom_idx).min
            AxiPlotX1.get_XAxis(0).Span = x_parm(zoom_idx).span
            AxiPlotX1.get_YAxis(0).Min = y1_parm(zoom_idx).min
            AxiPlotX1.get_YAxis(0).Span = y1_parm(zoom_idx).span
            AxiPlotX1.get_YAxis(1).Min = y2_parm(zoom_idx).min
            AxiPlotX1.get_YAxis(1).Span = y2_parm(zoom_idx).span
        End If
    End Sub

    ''' <summary>
    ''' Saves the two Y axes' min and span as "min:span:min:span", overwriting Mlimit.CFG for the
    ''' next setChart. Storing them in Integer variables rounds off any fractional limits.
    ''' </summary>
    Private Sub AxiPlotX1_OnYAxisMinSpanChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnYAxisMinSpanChangeEvent) Handles AxiPlotX1.OnYAxisMinSpanChange
        Dim filename As String
        Dim idx As Integer
        Dim lylimit As Integer
        Dim uylimit As Integer
        Dim rylimit As Integer
        Dim oylimit As Integer

        filename = System.IO.Path.Combine(Application.StartupPath, "Mlimit.CFG")

        lylimit = AxiPlotX1.get_YAxis(0).Min
        uylimit = AxiPlotX1.get_YAxis(0).Span
        rylimit = AxiPlotX1.get_YAxis(1).Min
        oylimit = AxiPlotX1.get_YAxis(1).Span
        idx = FreeFile()
        FileOpen(idx, filename, OpenMode.Output, OpenAccess.Write)
        PrintLine(idx, lylimit & ":" & uylimit & ":" & rylimit & ":" & oylimit)
        FileClose(idx)
    End Sub

    Private Sub AxiPlotX1_OnClickDataCursor(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickDataCursorEvent) Handles AxiPlotX1.OnClickDataCursor
        Dim CursorPos As Double
        CursorPos = AxiPlotX1.get_DataCursor(0).ValueX
        ' Raises MoveCursor only when the X position actually changed, so repeated clicks at one
        ' spot send nothing.
        If CursorPos <> OldCursorPos Then
            OldCursorPos = CursorPos
            RaiseEvent MoveCursor(CursorPos)
        End If

    End Sub

    Private Sub AxiPlotX1_OnMouseMoveDataCursor(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnMouseMoveDataCursorEvent) Handles AxiPlotX1.OnMouseMoveDataCursor
        ' Passes this chart to MainForm.GetCursorPosition on every cursor drag; nothing is stored
        ' here.
        MainForm.GetCursorPosition(AxiPlotX1)
    End Sub

    ''' <summary>
    ''' Whenever a Y-axis minimum changes, the third Y axis's minimum is set back to 0.
    ''' </summary>
    Private Sub AxiPlotX1_OnYAxisMinChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnYAxisMinChangeEvent) Handles AxiPlotX1.OnYAxisMinChange
        AxiPlotX1.get_YAxis(2).Min = 0
    End Sub


End Class
End Namespace
