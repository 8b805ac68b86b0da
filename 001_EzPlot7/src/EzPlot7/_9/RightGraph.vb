' Shows the right engine's recorded series in a plot control and lets the user zoom, highlight
' channels, switch to moving averages and move a data cursor. Callers fill rit_num_variables and
' rit_dataseries1 before calling setChart. setChart reads saved Y scales from a config file, adds
' one channel per series, tracks the highest non-null sample for a peak line, and then reports the
' cursor position through movecursor. replot rebuilds the channels from either the original arrays
' or the moving-average arrays made in btMove_Click. Zoom handlers push and pop axis scales in
' parallel arrays. Any Y-axis scale change overwrites the config file that setChart reads next
' time.
Imports System.Data.OleDb
Imports AxiPlotLibrary

Namespace EzPlot7._9
Public Class RightGraph
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 100 means no channel is highlighted yet. highlightChannel compares against it and then
    ''' stores the last clicked channel index here.
    ''' </summary>
    Private pre_idx As Integer = 100
    ''' <summary>
    ''' Number of points for the moving average. 0 means the original data, which replot also uses
    ''' to pick the title.
    ''' </summary>
    Public movePoint As Integer
    ''' <summary>
    ''' Holds the moving-average copies of each series. It is resized to rit_num_variables in
    ''' btMove_Click.
    ''' </summary>
    Dim moveArr() As DrawData.data_struct
    ''' <summary>
    ''' Copied from RawData1.Cyl_Num. 0 selects the layout with alternating axes; other values split
    ''' the axes by cylinder count and pick the colour set in setLineColor.
    ''' </summary>
    Dim cur_cylnum As Integer
    Dim total_rec As Long
    ''' <summary>
    ''' Kept so replot can rebuild the title with or without the moving-average suffix.
    ''' </summary>
    Dim plot_title As String
    Public rit_num_variables As Integer                     'Flag for No/of variables
    Public rit_dataseries1() As DrawData.data_struct        'Array holds all variable
    ''' <summary>
    ''' x_parm, y1_parm and y2_parm form a stack of saved scales, 51 slots (0 to 50) at first and
    ''' grown when full. They share zoom_idx,
    ''' so they are always pushed and popped together.
    ''' </summary>
    Private x_parm(50) As axis_parm					'structure to save x axis parameter
    Private y1_parm(50) As axis_parm				'structure to save y1 axis parameter
    Private y2_parm(50) As axis_parm				'structure to save y2 axis parameter
    ''' <summary>
    ''' Number of saved scales, which is also the next free slot in the three parm arrays.
    ''' </summary>
    Private zoom_idx As Integer = 0				'current array for zoom
    Dim showDataPoint As Boolean = False
    ''' <summary>
    ''' Starts at -1 so the first data-cursor click normally raises movecursor.
    ''' </summary>
    Dim OldCursorPos As Double = -1
    ''' <summary>
    ''' peak_idx, peak_axisNum, peak_val and peak_name describe the highest non-null sample found in
    ''' setChart. peak_axisNum and peak_val feed addPeakLine.
    ''' </summary>
    Dim peak_idx, peak_axisNum As Integer
    Dim peak_val As Double
    Dim peak_name As String
    Const MARK_AXIS As Integer = 2
    ''' <summary>
    ''' Carries the data cursor's X value, in the same units as the X axis, to listeners.
    ''' </summary>
    Public Event movecursor(ByVal value As Double)


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " set graph"
    ''' <summary>
    ''' Fills the chart from scratch. It sets the title, the X axis mode, the Y scales, then
    ''' channels and data, then colours, marks and the peak line, and finally the cursor event.
    ''' setLineColor and GetMark run after the loop because they work on channels that must already
    ''' exist.
    ''' </summary>
    Public Sub setChart()
        cur_cylnum = RawData1.Cyl_Num
        total_rec = RawData1.getTotalRec
        AxiPlotX1.RemoveAllChannels()

        plot_title = RawData1.GetPlotTitle
        plot_title = "Right Engine  " + plot_title
        AxiPlotX1.TitleText = plot_title

        displayHobs(AxiPlotX1, "right")
        Dim file_path As String
        file_path = System.IO.Path.Combine(Application.StartupPath, "Mlimit.CFG")
        Dim cur_idx As Integer
        Dim cur_time As Long
        ' Indices 0 and 1 are min and span for Y axis 0; indices 2 and 3 are for Y axis 1. This is
        ' the same min1:span1:min2:span2 order that AxiPlotX1_OnYAxisMinSpanChange writes.
        Dim YMinSpan() As Integer = getYMinSpan(file_path)
        'set time label
        If Not AddFlight Then
            If Not ShowSeconds Then
                ' In clock mode the X axis is measured in days. The span is total_seconds / 86400,
                ' so 3600 seconds gives a span of 1/24, about 0.0417.
                AxiPlotX1.XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.ipfDateTime
                AxiPlotX1.XAxis(0).DateTimeFormat = "hh:mm:ss"
                AxiPlotX1.XAxis(0).Min = RawData1.getTIME(0)
                Dim total_seconds As Long = CalculateTotalSeconds()
                AxiPlotX1.XAxis(0).Span = (1 / 86400) * total_seconds
                AxiPlotX1.XAxis(0).Title = "TIME"
            Else
                AxiPlotX1.XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.ipfFixedDecimals
                AxiPlotX1.XAxis(0).Min = 0
                ' In seconds mode the axis starts at 0 and spans up to the time of the last
                ' record.
                AxiPlotX1.XAxis(0).Span = RawData1.getTimeS(total_rec - 1) - 0
                AxiPlotX1.XAxis(0).Title = "SECONDS"
                AxiPlotX1.XAxis(0).LabelsPrecision = 0
            End If
        Else
            AxiPlotX1.XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.ipfFixedDecimals
            AxiPlotX1.XAxis(0).Min = 0
            ' In AddFlight mode the X axis is the record index, from 0 to total_rec.
            AxiPlotX1.XAxis(0).Span = total_rec - 0
            AxiPlotX1.XAxis(0).Title = "DATA INDEX"
            AxiPlotX1.XAxis(0).LabelsPrecision = 0
        End If


        ' Format the scroll bar for right engine only.
        AxiPlotX1.YAxis(0).TrackingEnabled = 0
        AxiPlotX1.YAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.ipfFixedDecimals
        AxiPlotX1.YAxis(0).Min = YMinSpan(0)
        AxiPlotX1.YAxis(0).Span = YMinSpan(1)
        If cur_cylnum = 0 Then
            AxiPlotX1.YAxis(0).Title = "NP (RPM) or ITT ( º " + EngUnit + " ) "
        Else
            AxiPlotX1.YAxis(0).Title = "EGT or TIT ( º " + EngUnit + " ) "
        End If


        AxiPlotX1.YAxis(1).TrackingEnabled = 0
        AxiPlotX1.YAxis(1).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.ipfFixedDecimals
        AxiPlotX1.YAxis(1).Min = YMinSpan(2)
        AxiPlotX1.YAxis(1).Span = YMinSpan(3)
        If cur_cylnum = 0 Then
            AxiPlotX1.YAxis(1).Title = "NG (RPM) or TORQ (TRQ)"
        Else
            AxiPlotX1.YAxis(1).Title = "CHT ( º " + EngUnit + " ) "
        End If
        Dim i As Integer
        ' Each series gets its own channel, named and titled after the series and tied to the
        ' single X axis.
        For i = 0 To rit_num_variables - 1
            cur_idx = AxiPlotX1.AddChannel()
            AxiPlotX1.Channel(cur_idx).Name = rit_dataseries1(i).title
            AxiPlotX1.Channel(cur_idx).TitleText = rit_dataseries1(i).title
            AxiPlotX1.Channel(cur_idx).XAxisName = AxiPlotX1.XAxis(0).Name
            ' check if twin engine
            If Not RawData1.isTwin Then
                AxiPlotX1.Channel(cur_idx).TraceLineWidth = EZP.Prefs.SLineThickness
            Else
                AxiPlotX1.Channel(cur_idx).TraceLineWidth = EZP.Prefs.TLineThickness
            End If
            AxiPlotX1.Channel(i).MarkersVisible = False
            AxiPlotX1.Channel(i).MarkersSize = 0
            ' determine which axis to put the channel
            If cur_cylnum = 0 Then
                ' NF
                If i Mod 2 = 0 Then ' EGT first
                    AxiPlotX1.Channel(cur_idx).YAxisName = AxiPlotX1.YAxis(1).Name
                Else ' put NF on the other axis
                    AxiPlotX1.Channel(cur_idx).YAxisName = AxiPlotX1.YAxis(0).Name
                End If
            Else '
                ' For example, with cur_cylnum 4, series 4 to 7 go on Y axis 1, titled CHT. Series
                ' 0 to 3 and any from 8 up go on Y axis 0.
                If i >= cur_cylnum And i <= (2 * cur_cylnum) - 1 Then ' EGT1, EGT2, CHT1, CHT2
                    AxiPlotX1.Channel(cur_idx).YAxisName = AxiPlotX1.YAxis(1).Name
                Else
                    AxiPlotX1.Channel(cur_idx).YAxisName = AxiPlotX1.YAxis(0).Name
                End If
            End If
            ' Add the data array to the channel
            For cur_time = 0 To RawData1.getTotalRec - 1

                ' A null sample is added as an X-only null point, so the plotted line breaks there
                ' instead of dropping toward zero.
                If rit_dataseries1(i).data(cur_time) = DrawData.NULL_VALUE Then ' add null value
                    If Not AddFlight Then
                        If Not ShowSeconds Then
                            AxiPlotX1.Channel(cur_idx).AddXNull(RawData1.getTIME(cur_time))
                        Else
                            AxiPlotX1.Channel(cur_idx).AddXNull(RawData1.getTimeS(cur_time))
                        End If
                    Else
                        AxiPlotX1.Channel(cur_idx).AddXNull(RawData1.getIndex(cur_time))
                    End If
                Else
                    ' Any error in the peak check is ignored, and the sample is still plotted
                    ' below.
                    Try
                        Dim tmp_val As Double
                        tmp_val = rit_dataseries1(i).data(cur_time)
                        ' With >=, a later equal value takes over, so a tie goes to the last
                        ' channel and sample scanned. peak_axisNum follows the channel's Y axis.
                        If tmp_val <> DrawData.NULL_VALUE And tmp_val >= peak_val Then
                            peak_val = tmp_val
                            peak_idx = i
                            If AxiPlotX1.Channel(cur_idx).YAxisName = AxiPlotX1.YAxis(1).Name Then
                                peak_axisNum = 1
                            Else
                                peak_axisNum = 0
                            End If
                            peak_name = rit_dataseries1(i).title
                        End If
                    Catch ex As Exception
                    End Try
                    ' The X value uses the same mode chosen for the axis above: clock time,
                    ' seconds or record index.
                    If Not AddFlight Then
                        If Not ShowSeconds Then
                            AxiPlotX1.Channel(cur_idx).AddXY(RawData1.getTIME(cur_time), rit_dataseries1(i).data(cur_time))
                        Else
                            AxiPlotX1.Channel(cur_idx).AddXY(RawData1.getTimeS(cur_time), rit_dataseries1(i).data(cur_time))
                        End If
                    Else
                        AxiPlotX1.Channel(cur_idx).AddXY(RawData1.getIndex(cur_time), rit_dataseries1(i).data(cur_time))
                    End If
                End If
            Next
        Next

        setLineColor()
        GetMark(AxiPlotX1, MARK_AXIS)

        If AddFlight Then
            ' Vertical lines are drawn only in AddFlight mode, where X is the record index.
            RawData1.AddVerticalLines(AxiPlotX1, 0)
        End If

        AxiPlotX1.DataCursor(0).Visible = True
        ' The peak value is passed to addPeakLine rounded to an Integer by CInt.
        addPeakLine(AxiPlotX1, peak_axisNum, CInt(peak_val))

        Dim x As Double
        Try
            AxiPlotX1.DataCursor(0).Visible = True
            ' Reports the initial cursor X to listeners. A failure reading the cursor is ignored.
            x = AxiPlotX1.DataCursor(0).ValueX
            RaiseEvent movecursor(x)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Colours are fixed by channel index for each cylinder count. Indices not listed keep the
    ''' control's default colour, and counts other than 0, 4 and 6 change nothing. Colours go
    ''' through ColorTranslator.ToOle and then to UInt32 for the plot control.
    ''' </summary>
    Private Sub setLineColor()
        Dim cnt As Integer
        Select Case cur_cylnum
            Case 0 ' NF 
                ' This case sets channels 0 to 3 directly, whatever rit_num_variables is.
                AxiPlotX1.Channel(0).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Red))
                AxiPlotX1.Channel(1).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Lime))
                AxiPlotX1.Channel(2).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Blue))
                AxiPlotX1.Channel(3).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Yellow))
            Case 4
                For cnt = 0 To rit_num_variables - 1
                    Select Case cnt
                        ' With 4 cylinders, index n and index n+4 share a colour, so EGT and CHT
                        ' of the same cylinder match.
                        Case 0, 4 'NE/EGT1  Cht1
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Red))
                        Case 1, 5   'NE2/EGT2 CHT2
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Lime))
                        Case 2, 6 'NF   EGT3    CHT3
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Aqua))
                        Case 3, 7    '   EGT4
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Yellow))
                        Case 8  '   CRS 
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Purple))
                        Case 9
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Brown))
                    End Select
                Next
            Case 6
                For cnt = 0 To rit_num_variables - 1
                    Select Case cnt
                        ' With 6 cylinders, index n and index n+6 share a colour. Indices 12 and
                        ' 13 get their own colours.
                        Case 0, 6 '   EGT1    CHT1
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Red))
                        Case 1, 7    '   EGT2    CHT2
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Lime))
                        Case 2, 8 '   EGT3    CHT3
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Aqua))
                        Case 3, 9    '   EGT4    CHT4
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Yellow))
                        Case 4, 10  '   EGT5    CHT5
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Orange))
                        Case 5, 11  '   EGT6    CHT6
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.LightBlue))
                        Case 12 '   CRS 
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Purple))
                        Case 13
                            AxiPlotX1.Channel(cnt).Color = System.Convert.ToUInt32(ColorTranslator.ToOle(Color.Brown))
                    End Select
                Next
        End Select
    End Sub
#End Region


#Region " chart render "

    Private Sub AxiPlotX1_OnPopupMenuChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnPopupMenuChannelEvent) Handles AxiPlotX1.OnPopupMenuChannel
        highlightChannel(sender, e.index)
    End Sub

    Private Sub AxiPlotX1_OnClickChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickChannelEvent) Handles AxiPlotX1.OnClickChannel
        highlightChannel(sender, e.index)
    End Sub


    ''' <summary>
    ''' Works late-bound on the sender object. For example, clicking channel 2 and then channel 5
    ''' sets channel 2 back to width 1 and channel 5 to width 2. Clicking channel 5 again then sets
    ''' it to width 1.
    ''' </summary>
    Private Sub highlightChannel(ByVal cur_object As Object, ByVal cur_index As Integer)
        'if the same channel is clicked again, toggle its line width between 1 and 2
        If cur_index = pre_idx Then
            If cur_object.get_Channel(cur_index).TraceLineWidth = 2 Then
                cur_object.get_Channel(cur_index).TraceLineWidth = 1
            Else
                cur_object.get_Channel(cur_index).TraceLineWidth = 2
            End If
        Else
            If Not pre_idx = 100 Then
                Try
                    ' An error is ignored here, for example when the previous index no longer
                    ' exists after replot removed the channels.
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

    Private Sub btMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMove.Click
        Dim avgSelect As New frmMAverageSelect
        ' These flags are set before the dialog opens, so the selection dialog sees the right
        ' plot. The chosen point count is then read back from RPlotPoints.
        PlotMoveClick = False
        RPlotMoveClick = True
        OPlotMoveClick = False

        avgSelect.ShowDialog(Me)
        movePoint = RPlotPoints
        ReDim moveArr(rit_num_variables - 1)
        If movePoint <> 0 Then
            Dim i As Integer
            For i = 0 To rit_num_variables - 1
                ' Each series is averaged separately with CalMoveAvg. When movePoint is 0 this
                ' step is skipped and moveArr stays empty.
                moveArr(i).data = CalMoveAvg(rit_dataseries1(i).data, movePoint, 0)
            Next
        End If
        'if click Return To Original Chart
        If movePoint = 0 Then
            Me.replot(rit_dataseries1)
        Else
            Me.replot(moveArr)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every channel from data_arr at width 1, using the same axis rules as setChart.
    ''' Channel names still come from rit_dataseries1, so names stay the same when averaged data is
    ''' shown. data_arr needs rit_num_variables entries, each with total_rec samples. Axis scales
    ''' are left as they are.
    ''' </summary>
    Sub replot(ByVal data_arr() As DrawData.data_struct)
        'data_arr is the array user click(original or moving average)
        AxiPlotX1.RemoveAllChannels()
        If movePoint = 0 Then
            AxiPlotX1.TitleText = plot_title
        Else
            ' For example, with movePoint 5 the second title line reads "( 5 Points Moving Average
            ' )".
            AxiPlotX1.TitleText = plot_title & vbCrLf & "( " & movePoint & " Points Moving Average )"
        End If

        Dim i As Integer
        Dim cur_idx As Integer
        Dim cur_time As Long
        For i = 0 To rit_num_variables - 1
            cur_idx = AxiPlotX1.AddChannel()
            AxiPlotX1.Channel(cur_idx).Name = rit_dataseries1(i).title
            AxiPlotX1.Channel(cur_idx).TitleText = rit_dataseries1(i).title
            AxiPlotX1.Channel(cur_idx).XAxisName = AxiPlotX1.XAxis(0).Name
            AxiPlotX1.Channel(i).TraceLineWidth = 1
            ' determine which axis to put the channel
            If cur_cylnum = 0 Then
                If i Mod 2 = 0 Then
                    AxiPlotX1.Channel(cur_idx).YAxisName = AxiPlotX1.YAxis(1).Name
                Else
                    AxiPlotX1.Channel(cur_idx).YAxisName = AxiPlotX1.YAxis(0).Name
                End If
            ElseIf i >= cur_cylnum And i <= (2 * cur_cylnum) - 1 Then ' EGT1, EGT2, CHT1, CHT2
                AxiPlotX1.Channel(cur_idx).YAxisName = AxiPlotX1.YAxis(1).Name
            Else
                AxiPlotX1.Channel(cur_idx).YAxisName = AxiPlotX1.YAxis(0).Name
            End If

            ' Add the data array to the channel
            For cur_time = 0 To total_rec - 1
                If data_arr(i).data(cur_time) = DrawData.NULL_VALUE Then ' add null value
                    If Not ShowSeconds Then
                        AxiPlotX1.Channel(cur_idx).AddXNull(RawData1.getTIME(cur_time))
                    Else
                        AxiPlotX1.Channel(cur_idx).AddXNull(RawData1.getTimeS(cur_time))
                    End If
                Else
                    If Not ShowSeconds Then
                        AxiPlotX1.Channel(cur_idx).AddXY(RawData1.getTIME(cur_time), data_arr(i).data(cur_time))
                    Else
                        AxiPlotX1.Channel(cur_idx).AddXY(RawData1.getTimeS(cur_time), data_arr(i).data(cur_time))
                    End If
                End If
            Next
        Next
        setLineColor()
        GetMark(AxiPlotX1, MARK_AXIS)
    End Sub

    Private Sub AxiPlotX1_OnToolBarButtonClick(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnToolBarButtonClickEvent) Handles AxiPlotX1.OnToolBarButtonClick

        ' When the select tool is active, markers are turned on for every series channel.
        If AxiPlotX1.ToolBar(0).SelectActive = True Then
            Dim i As Integer
            For i = 0 To rit_num_variables - 1
                AxiPlotX1.Channel(i).MarkersVisible = True
            Next
        End If
        ' Any toolbar click swaps a white background for black or a black one for white. Other
        ' background colours are left alone.
        If AxiPlotX1.BackGroundColor.Equals(Color.White) = True Then
            switchColor(sender, Color.Black)
        ElseIf AxiPlotX1.BackGroundColor.Equals(Color.Black) = True Then
            switchColor(sender, Color.White)
        End If

    End Sub

    Private Sub RightGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The moving-average button is hidden in AddFlight mode.
        If Not AddFlight Then
            btMove.Visible = True
        Else
            btMove.Visible = False
        End If
    End Sub

    Private Sub RightGraph_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Unless ClickImport is set, closing is cancelled and the form is hidden (or minimized
        ' when isWins98). The instance and its data stay available for reuse.
        If Not ClickImport Then
            e.Cancel = True
            If Not isWins98 Then
                Me.Hide()
            Else
                Me.WindowState = FormWindowState.Minimized
            End If
        Else
            e.Cancel = False
        End If
    End Sub

#End Region

    Private Sub AxiPlotX1_OnMouseMoveDataCursor(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnMouseMoveDataCursorEvent) Handles AxiPlotX1.OnMouseMoveDataCursor

        ' Cursor readout is handled by MainForm from this plot's cursor.
        MainForm.getCursorPosition(AxiPlotX1)
    End Sub

    ''' <summary>
    ''' Saves the scales before the zoom box is applied, so btZoomBack_Click can restore them. When
    ''' zoom_idx passes the upper bound, all three arrays grow to zoom_idx + 1 slots. For example,
    ''' on the 52nd zoom zoom_idx is 51 and each array grows to 52 slots.
    ''' </summary>
    Private Sub AxiPlotX1_OnBeforeZoomBox(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnBeforeZoomBoxEvent) Handles AxiPlotX1.OnBeforeZoomBox

        ' store the current scale setting for zoom back
        If zoom_idx > UBound(x_parm) Then
            ReDim Preserve x_parm(zoom_idx)
            ReDim Preserve y1_parm(zoom_idx)
            ReDim Preserve y2_parm(zoom_idx)
        End If
        x_parm(zoom_idx).min = AxiPlotX1.XAxis(0).Min
        x_parm(zoom_idx).span = AxiPlotX1.XAxis(0).Span

        y1_parm(zoom_idx).min = AxiPlotX1.YAxis(0).Min
        y1_parm(zoom_idx).span = AxiPlotX1.YAxis(0).Span

        y2_parm(zoom_idx).min = AxiPlotX1.YAxis(1).Min
        y2_parm(zoom_idx).span = AxiPlotX1.YAxis(1).Span

        zoom_idx += 1
    End Sub

    ''' <summary>
    ''' Pops the last saved scale and restores the X axis and both Y axes. With nothing saved, the
    ''' click does nothing.
    ''' </summary>
    Private Sub btZoomBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btZoomBack.Click
        ' Set the scale to old setting
        If zoom_idx > 0 Then
            zoom_idx -= 1
            AxiPlotX1.XAxis(0).Min = x_parm(zoom_idx).min
            AxiPlotX1.XAxis(0).Span = x_parm(zoom_idx).span

            AxiPlotX1.YAxis(0).Min = y1_parm(zoom_idx).min
            AxiPlotX1.YAxis(0).Span = y1_parm(zoom_idx).span

            AxiPlotX1.YAxis(1).Min = y2_parm(zoom_idx).min
            AxiPlotX1.YAxis(1).Span = y2_parm(zoom_idx).span
        End If
    End Sub

    ''' <summary>
    ''' Saves the current Y scales, converted to Integer, by overwriting the config file that
    ''' setChart reads. For example, the saved line could be 0:1000:0:500.
    ''' </summary>
    Private Sub AxiPlotX1_OnYAxisMinSpanChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnYAxisMinSpanChangeEvent) Handles AxiPlotX1.OnYAxisMinSpanChange
        Dim file_path As String
        file_path = System.IO.Path.Combine(Application.StartupPath, "Mlimit.CFG")
        Dim min1, min2, span1, span2 As Integer

        Dim FileNumber As Integer
        min1 = CType(AxiPlotX1.YAxis(0).Min(), Integer)
        span1 = CType(AxiPlotX1.YAxis(0).Span, Integer)
        min2 = CType(AxiPlotX1.YAxis(1).Min(), Integer)
        span2 = CType(AxiPlotX1.YAxis(1).Span, Integer)
        ' Get an unused file number.
        FileNumber = FreeFile()
        ' Open the file.
        FileOpen(FileNumber, file_path, OpenMode.Output, OpenAccess.Write)
        PrintLine(FileNumber, min1 & ":" & span1 & ":" & min2 & ":" & span2)

        FileClose(FileNumber)
    End Sub

    Private Sub AxiPlotX1_OnClickDataCursor(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickDataCursorEvent) Handles AxiPlotX1.OnClickDataCursor
        'raiseEvent movedatacursor when datacursor has been moved
        Dim x As Double = AxiPlotX1.DataCursor(0).ValueX
        ' movecursor is raised only when the X value actually changed. This avoids repeated events
        ' for clicks that leave the cursor in place.
        If x <> OldCursorPos Then
            OldCursorPos = x
            RaiseEvent movecursor(x)
        End If
    End Sub

    ''' <summary>
    ''' Runs on any Y axis min change. It keeps axis 2, the one GetMark uses through MARK_AXIS,
    ''' starting at 0.
    ''' </summary>
    Private Sub AxiPlotX1_OnYAxisMinChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnYAxisMinChangeEvent) Handles AxiPlotX1.OnYAxisMinChange
        'the MASK axis minimum = 0
        AxiPlotX1.YAxis(2).Min = 0
    End Sub

    ''' <summary>
    ''' One saved min and span pair for a single axis at one zoom step.
    ''' </summary>
    Private Structure axis_parm
        Dim min As Double
        Dim span As Double
    End Structure


End Class
End Namespace
