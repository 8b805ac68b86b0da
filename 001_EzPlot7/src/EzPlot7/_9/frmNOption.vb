' Plots recorded data traces in an iPlot control, one channel per trace plus one marker channel,
' and draws a yellow line the user can drag at the highest trace maximum. initPlot sets up the X
' axis and draws everything; ReplotAfterConfig redraws the channels with the current options or
' with moving-average data. Both remove all channels first and then add them in order, so channel
' index j is also the trace index into RawData1 and into the trace settings. The form keeps state
' between calls: the peak found while channels are added, the highlighted channel, a stack of zoom
' states, and the last data cursor position reported through movecursor. Closing hides the form
' unless ClickImport is set.
Namespace EzPlot7._9
Public Class frmNOption

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Last X position reported through movecursor by a cursor click; it starts at -1 so the first
    ''' click is reported unless the cursor sits exactly at -1.
    ''' </summary>
    Private OldDataCursorPos As Double = -1
    ''' <summary>
    ''' Raised with the data cursor X value, in the units the X axis uses at the time (clock time,
    ''' seconds or record index).
    ''' </summary>
    Event movecursor(ByVal value As Double)
    ''' <summary>
    ''' Moving-average window size; 0 means traces are drawn from RawData1, and any other value
    ''' means they are drawn from moveArr.
    ''' </summary>
    Public movePoint As Integer

    ''' <summary>
    ''' Moving-average copies of the traces, indexed like RawData1; it is filled in btMove_Click,
    ''' and only for enabled traces.
    ''' </summary>
    Dim moveArr() As DrawData.data_struct

    Private total_rec As Long

    ''' <summary>
    ''' Channel index of the last highlighted trace, compared in highlightChannel to tell a repeat
    ''' click from a new one.
    ''' </summary>
    Private pre_idx As Integer
    Private plot_title As String

    ''' <summary>
    ''' Peak fields are reset before each rebuild and updated as each checked trace is added;
    ''' addPeakLine and the limit-move handler read them.
    ''' </summary>
    Private peak_idx As Integer
    Private peak_val As Double
    Private peak_axisNum As Integer
    Private peak_name As String

    ''' <summary>
    ''' The X axis has three modes, which DrawFlightTrace and DrawMark must mirror when they choose
    ''' X values: record index when AddFlight is set, seconds from zero when ShowSeconds is set, and
    ''' clock time from the first record otherwise.
    ''' </summary>
    Public Sub initPlot()
        AxiPlotX1.RemoveAllChannels()
        ' Start below any expected trace maximum so that the first checked trace with data becomes
        ' the peak.
        peak_val = -1000
        peak_name = ""
        total_rec = RawData1.getTotalRec

        If Not AddFlight Then
            btMove.Visible = True
        Else
            btMove.Visible = False
        End If

        plot_title = RawData1.GetPlotTitle()
        AxiPlotX1.TitleText = plot_title


        If Not AddFlight Then
            If Not ShowSeconds Then
                AxiPlotX1.get_XAxis(0).LabelsFormatStyle = CType(3, iPlotLibrary.TxiPlotTextFormat)
                AxiPlotX1.get_XAxis(0).DateTimeFormat = "hh:mm:ss"
                AxiPlotX1.get_XAxis(0).Min = RawData1.getTIME(0)
                Dim totalSec As Long = CalculateTotalSeconds()
                ' The constant equals 1/86400, so the span is totalSec/86400 in the axis's
                ' date-time units. For example, 3600 seconds gives a span of about 0.041667.
                AxiPlotX1.get_XAxis(0).Span = 1.1574074074074073E-05 * totalSec
                AxiPlotX1.get_XAxis(0).Title = "TIME"

            Else
                AxiPlotX1.get_XAxis(0).LabelsFormatStyle = CType(0, iPlotLibrary.TxiPlotTextFormat)
                AxiPlotX1.get_XAxis(0).Min = 0
                ' Seconds mode runs from 0 to the seconds value of the last record.
                AxiPlotX1.get_XAxis(0).Span = RawData1.getTimeS(total_rec - 1)
                AxiPlotX1.get_XAxis(0).Title = "SECONDS"
                AxiPlotX1.get_XAxis(0).LabelsPrecision = 0
            End If
        Else
            AxiPlotX1.get_XAxis(0).LabelsFormatStyle = CType(0, iPlotLibrary.TxiPlotTextFormat)
            AxiPlotX1.get_XAxis(0).Min = 0
            AxiPlotX1.get_XAxis(0).Span = total_rec
            AxiPlotX1.get_XAxis(0).Title = "DATA INDEX"
            AxiPlotX1.get_XAxis(0).LabelsPrecision = 0

        End If

        ' Y axes 0–3 must be configured before channels bind to them by name in addEachChannel.
        Dim i, iStart, iEnd As Integer
        For i = 0 To 3
            setAxes(i)
        Next

        ' Single data has 56 traces (0–55) and twin data has 89 (0–88). Each addEachChannel call
        ' adds the next channel, so the loop count sets the channel indexes.
        If Not RawData1.isTwin Then
            iStart = 0
            iEnd = 55
        Else
            iStart = 0
            iEnd = 88
        End If


        For i = iStart To iEnd
            addEachChannel()
        Next
        ' The marker channel is added after all trace channels, so its index comes right after the
        ' last trace.
        AddMark(AxiPlotX1)
        If AddFlight Then
            If isTurbine Then
                RawData1.AddVerticalLines(AxiPlotX1, 40)
            Else
                RawData1.AddVerticalLines(AxiPlotX1, 0)
            End If
        End If

        setYaxestitle()

        ' Any error while showing the data cursor or raising movecursor is ignored, so setup still
        ' finishes.
        Try
            AxiPlotX1.get_DataCursor(0).Visible = True
            Dim datacurPos As Double = AxiPlotX1.get_DataCursor(0).ValueX
            RaiseEvent movecursor(datacurPos)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Channel index of the marker channel, set by AddMark and read by DrawMark.
    ''' </summary>
    Private mark_channel_idx As Integer
    ''' <summary>
    ''' Y axis reserved for markers; DrawMark fixes it at 0–100 and hides it, and OnYAxisMinChange
    ''' keeps its minimum at 0.
    ''' </summary>
    Private Const MARK_AXIS_IDX As Integer = 4
    ''' <summary>
    ''' The marker trace is number 56 in single data and 89 in twin data. The channel is added
    ''' before the enabled check, so an empty marker channel still takes the next index when the
    ''' trace is disabled.
    ''' </summary>
    Private Sub AddMark(ByVal plotx As AxiPlotLibrary.AxiPlotX)
        mark_channel_idx = AxiPlotX1.AddChannel()
        Dim markData As DrawData.data_struct
        Dim showMark As Boolean
        If Not RawData1.isTwin Then
            If Not OptionCfg.S_TraceCfg(56).enabled Then Exit Sub
            markData = RawData1(56)
            showMark = OptionCfg.S_TraceCfg(56).checked
            DrawMark(plotx, markData, showMark)
        Else
            If Not OptionCfg.T_TraceCfg(89).enabled Then Exit Sub
            markData = RawData1(89)
            showMark = OptionCfg.T_TraceCfg(89).checked
            DrawMark(plotx, markData, showMark)
        End If

    End Sub

    ''' <summary>
    ''' Each record adds exactly one point to the channel, either a null or a point at Y = 0. That
    ''' keeps the point index equal to lngRec, which DataMarkerStyle relies on.
    ''' </summary>
    Private Sub DrawMark(ByVal plotx As AxiPlotLibrary.AxiPlotX, ByVal markData As DrawData.data_struct, ByVal showMark As Boolean)
        Dim channel As iPlotLibrary.iPlotChannelX = plotx.get_Channel(mark_channel_idx)
        ' Only markers are shown, never a connecting line.
        channel.TraceVisible = False

        If Not showMark Then
            channel.Visible = False
            channel.VisibleInLegend = False
            channel.MarkersVisible = False
        Else
            plotx.get_YAxis(MARK_AXIS_IDX).Min = 0
            plotx.get_YAxis(MARK_AXIS_IDX).Span = 100
            plotx.get_YAxis(MARK_AXIS_IDX).Visible = False

            channel.Visible = True
            channel.VisibleInLegend = True
            channel.MarkersVisible = True
            channel.MarkersAllowIndividual = True
            channel.MarkersSize = 4

            If Not RawData1.isTwin Then
                channel.Name = Single_Title(56)
                channel.TitleText = Single_Title(56)
                channel.Color = Convert.ToUInt32(ColorTranslator.ToOle(OptionCfg.S_TraceCfg(56).bColor))
            Else
                channel.Name = Twin_Title(89)
                channel.TitleText = Twin_Title(89)
                channel.Color = Convert.ToUInt32(ColorTranslator.ToOle(OptionCfg.T_TraceCfg(89).bColor))
            End If

            channel.XAxisName = AxiPlotX1.get_XAxis(0).Name
            channel.YAxisName = AxiPlotX1.get_YAxis(MARK_AXIS_IDX).Name
            Dim lngRec As Long
            Dim strMark As Double

            For lngRec = 0 To RawData1.getTotalRec - 1
                strMark = markData.data(lngRec)

                ' A mark value of 0 adds a gap, so no marker appears at that record.
                If strMark = 0 Then
                    If Not AddFlight Then
                        If Not ShowSeconds Then
                            channel.AddXNull(RawData1.getTIME(lngRec))
                        Else
                            channel.AddXNull(RawData1.getTimeS(lngRec))
                        End If
                    Else
                        channel.AddXNull(RawData1.getIndex(lngRec))
                    End If
                Else
                    If Not AddFlight Then
                        If Not ShowSeconds Then
                            channel.AddXY(RawData1.getTIME(lngRec), 0)
                        Else
                            channel.AddXY(RawData1.getTimeS(lngRec), 0)
                        End If
                    Else
                        channel.AddXY(RawData1.getIndex(lngRec), 0)
                    End If
                    ' Mark value 1 uses marker style 6, values 4 and 5 use style 7, and values 2
                    ' and 3 use style 8. Any other non-zero value keeps the channel's default
                    ' marker.
                    Select Case strMark
                        Case 1
                            channel.DataMarkerStyle(lngRec) = CType(6, iPlotLibrary.TxiPlotMarkerStyle)
                        Case 4, 5
                            channel.DataMarkerStyle(lngRec) = CType(7, iPlotLibrary.TxiPlotMarkerStyle)
                        Case 2, 3
                            channel.DataMarkerStyle(lngRec) = CType(8, iPlotLibrary.TxiPlotMarkerStyle)
                    End Select
                End If


            Next

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds channels without touching the X axis, total_rec or plot_title, so initPlot must run
    ''' first. It is the only path that adds the peak line, and it appends the moving-average window
    ''' size to the title. For example, movePoint 5 gives "( 5 Points Moving Average )".
    ''' </summary>
    Public Sub ReplotAfterConfig()
        AxiPlotX1.RemoveAllChannels()
        peak_val = -1000
        peak_name = ""

        If movePoint = 0 Then
            AxiPlotX1.TitleText = plot_title
        Else
            AxiPlotX1.TitleText = plot_title & "( " & movePoint & " Points Moving Average )"
        End If


        Dim i, iStart, iEnd As Integer
        For i = 0 To 3
            setAxes(i)
        Next

        If Not RawData1.isTwin Then
            iStart = 0
            iEnd = 55
        Else
            iStart = 0
            iEnd = 88
        End If


        For i = iStart To iEnd
            addEachChannel()
        Next
        AddMark(AxiPlotX1)

        setYaxestitle()

        addPeakLine()
    End Sub

    ''' <summary>
    ''' Runs after the channels are added; axis visibility comes from OptionCfg.Axis, and only
    ''' visible axes get a built title.
    ''' </summary>
    Private Sub setYaxestitle()

        Dim i As Integer
        For i = 0 To 3
            If OptionCfg.Axis(i).visible Then
                AxiPlotX1.get_YAxis(i).Visible = True
                getYAxisTitle(i)
                AxiPlotX1.get_YAxis(i).TitleShow = True
            Else
                AxiPlotX1.get_YAxis(i).Visible = False
                AxiPlotX1.get_YAxis(i).TitleShow = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds the title of Y axis idx from every enabled, checked trace whose 1-based axis_num
    ''' equals idx + 1. Ranges of related traces collapse into one entry. For example, checked
    ''' single traces 0, 3 and 5 on axis 2 give a single "EGT(unit) ". The IndexOf check tests the
    ''' whole title so far, so an earlier title that already contains the text also stops the group
    ''' entry. The twin loop stops at trace 85.
    ''' </summary>
    Private Sub getYAxisTitle(ByVal idx As Integer)
        Dim i As Integer
        Dim y2name As String = ""

        If Not RawData1.isTwin Then

            For i = 0 To 55
                If OptionCfg.S_TraceCfg(i).enabled And OptionCfg.S_TraceCfg(i).checked And (OptionCfg.S_TraceCfg(i).axis_num = (idx + 1)) Then
                    If i >= 0 And i <= 8 Then
                        If y2name.IndexOf("EGT") = -1 Then y2name += "EGT(" & SetOptionUnit(Single_Title(i)) & ") "
                    ElseIf i >= 9 And i <= 17 Then
                        If y2name.IndexOf("CHT") = -1 Then y2name += "CHT(" & SetOptionUnit(Single_Title(i)) & ") "
                    Else
                        y2name += Single_Title(i) & "(" & SetOptionUnit(Single_Title(i)) & ") "
                    End If
                End If
            Next

        Else

            For i = 0 To 85
                If OptionCfg.T_TraceCfg(i).enabled And OptionCfg.T_TraceCfg(i).checked And (OptionCfg.T_TraceCfg(i).axis_num = (idx + 1)) Then
                    If i >= 0 And i <= 5 Then
                        If y2name.IndexOf("LEGT") = -1 Then y2name += "LEGT(" & SetOptionUnit(Twin_Title(i)) & ") "
                    ElseIf i >= 9 And i <= 14 Then
                        If y2name.IndexOf("LCHT") = -1 Then y2name += "LCHT(" & SetOptionUnit(Twin_Title(i)) & ") "
                    ElseIf i >= 42 And i <= 47 Then
                        If y2name.IndexOf("REGT") = -1 Then y2name += "REGT(" & SetOptionUnit(Twin_Title(i)) & ") "
                    ElseIf i >= 51 And i <= 56 Then
                        If y2name.IndexOf("RCHT") = -1 Then y2name += "RCHT(" & SetOptionUnit(Twin_Title(i)) & ") "
                    Else
                        y2name += Twin_Title(i) & "(" & SetOptionUnit(Twin_Title(i)) & ") "
                    End If
                End If
            Next

        End If

        AxiPlotX1.get_YAxis(idx).Title = y2name

    End Sub
    ''' <summary>
    ''' Each call adds a channel whose returned index j is used as the trace number. This depends on
    ''' the channels having been cleared just before and added in order. Disabled traces still get a
    ''' hidden channel, so the indexes stay aligned.
    ''' </summary>
    Private Sub addEachChannel()
        Dim idx As Integer
        Dim j As Integer = AxiPlotX1.AddChannel()
        Dim peakdata As Double
        If Not RawData1.isTwin Then
            If OptionCfg.S_TraceCfg(j).enabled Then
                If OptionCfg.S_TraceCfg(j).checked Then
                    AxiPlotX1.get_Channel(j).Visible = True
                    AxiPlotX1.get_Channel(j).VisibleInLegend = True

                    ' Peak search uses the trace maximum and skips the 2.0E+200 value that marks
                    ' missing data. Because the test is >=, a later trace with an equal maximum
                    ' replaces an earlier one.
                    peakdata = RawData1(j).max
                    If Not peakdata = 2.0E+200 And peakdata >= peak_val Then
                        peak_val = peakdata
                        peak_idx = j
                        ' axis_num is 1-based and Y axis indexes are 0-based, hence the -1; the
                        ' same shift is used for idx below.
                        peak_axisNum = OptionCfg.S_TraceCfg(j).axis_num - 1
                        peak_name = RawData1(j).title
                    End If
                Else
                    AxiPlotX1.get_Channel(j).Visible = False
                    AxiPlotX1.get_Channel(j).VisibleInLegend = False
                End If

                AxiPlotX1.get_Channel(j).Name = Single_Title(j)
                AxiPlotX1.get_Channel(j).TitleText = Single_Title(j)
                AxiPlotX1.get_Channel(j).XAxisName = AxiPlotX1.get_XAxis(0).Name

                idx = OptionCfg.S_TraceCfg(j).axis_num - 1
                AxiPlotX1.get_Channel(j).YAxisName = AxiPlotX1.get_YAxis(idx).Name
                AxiPlotX1.get_Channel(j).TraceLineWidth = OptionCfg.line_width
                AxiPlotX1.get_Channel(j).Color = Convert.ToUInt32(ColorTranslator.ToOle(OptionCfg.S_TraceCfg(j).bColor))
                AxiPlotX1.get_Channel(j).MarkersVisible = False
                AxiPlotX1.get_Channel(j).MarkersSize = 0

                DrawFlightTrace(j)
            Else
                AxiPlotX1.get_Channel(j).Visible = False
                AxiPlotX1.get_Channel(j).VisibleInLegend = False
            End If
        Else


            ' In twin mode, any error while setting up or drawing a channel is shown in a message
            ' box, and the loop goes on to the next channel.
            Try
                If OptionCfg.T_TraceCfg(j).enabled Then
                    If OptionCfg.T_TraceCfg(j).checked Then
                        AxiPlotX1.get_Channel(j).Visible = True
                        AxiPlotX1.get_Channel(j).VisibleInLegend = True
                        peakdata = RawData1(j).max
                        If Not peakdata = 2.0E+200 And peakdata >= peak_val Then
                            peak_val = peakdata
                            peak_idx = j
                            peak_axisNum = OptionCfg.T_TraceCfg(j).axis_num - 1
                            peak_name = RawData1(j).title
                        End If
                    Else
                        AxiPlotX1.get_Channel(j).Visible = False
                        AxiPlotX1.get_Channel(j).VisibleInLegend = False
                    End If

                    AxiPlotX1.get_Channel(j).Name = Twin_Title(j)
                    AxiPlotX1.get_Channel(j).TitleText = Twin_Title(j)
                    AxiPlotX1.get_Channel(j).XAxisName = AxiPlotX1.get_XAxis(0).Name

                    idx = OptionCfg.T_TraceCfg(j).axis_num - 1
                    AxiPlotX1.get_Channel(j).YAxisName = AxiPlotX1.get_YAxis(idx).Name
                    AxiPlotX1.get_Channel(j).TraceLineWidth = OptionCfg.line_width
                    AxiPlotX1.get_Channel(j).Color = Convert.ToUInt32(ColorTranslator.ToOle(OptionCfg.T_TraceCfg(j).bColor))
                    AxiPlotX1.get_Channel(j).MarkersVisible = False
                    AxiPlotX1.get_Channel(j).MarkersSize = 0

                    DrawFlightTrace(j)
                Else
                    AxiPlotX1.get_Channel(j).Visible = False
                    AxiPlotX1.get_Channel(j).VisibleInLegend = False
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "EzTrends Option Plot")
            End Try


        End If

    End Sub
    ''' <summary>
    ''' Adds one point per record. Values equal to 2.0E+200 become null points, so the trace shows a
    ''' gap there. The X value follows the same three modes as the axis set up in initPlot. When
    ''' movePoint is non-zero, moveArr(idx) must have been filled, which btMove_Click does for every
    ''' enabled trace.
    ''' </summary>
    Private Sub DrawFlightTrace(ByVal idx As Integer)
        Dim fdata As DrawData.data_struct

        If movePoint = 0 Then
            fdata = RawData1(idx)
        Else
            fdata = moveArr(idx)
        End If

        Dim i As Integer
        For i = 0 To RawData1.getTotalRec - 1
            If (fdata.data(i) = 2.0E+200) Then
                If Not AddFlight Then
                    If Not ShowSeconds Then
                        AxiPlotX1.get_Channel(idx).AddXNull(RawData1.getTIME(i))
                    Else
                        AxiPlotX1.get_Channel(idx).AddXNull(RawData1.getTimeS(i))
                    End If
                Else
                    AxiPlotX1.get_Channel(idx).AddXNull(RawData1.getIndex(i))
                End If
            Else
                If Not AddFlight Then

                    If Not ShowSeconds Then
                        AxiPlotX1.get_Channel(idx).AddXY(RawData1.getTIME(i), fdata.data(i))
                    Else
                        AxiPlotX1.get_Channel(idx).AddXY(RawData1.getTimeS(i), fdata.data(i))
                    End If
                Else
                    AxiPlotX1.get_Channel(idx).AddXY(RawData1.getIndex(i), fdata.data(i))
                End If

            End If
        Next
    End Sub
    Private Sub setAxes(ByVal idx As Integer)

        AxiPlotX1.get_YAxis(idx).TrackingEnabled = False

        AxiPlotX1.get_YAxis(idx).Min = OptionCfg.Axis(idx).min
        ' Span is max minus min; for example, min 0 and max 1500 give a span of 1500.
        AxiPlotX1.get_YAxis(idx).Span = OptionCfg.Axis(idx).max - OptionCfg.Axis(idx).min


        ' Decimal axes show one decimal place; other axes show whole numbers.
        If OptionCfg.Axis(idx).isDecimal Then
            AxiPlotX1.get_YAxis(idx).LabelsPrecisionStyle = CType(1, iPlotLibrary.TxiPrecisionStyle)
            AxiPlotX1.get_YAxis(idx).LabelsPrecision = 1
        Else
            AxiPlotX1.get_YAxis(idx).LabelsPrecisionStyle = CType(0, iPlotLibrary.TxiPrecisionStyle)
            AxiPlotX1.get_YAxis(idx).LabelsPrecision = 0
        End If

        If OptionCfg.Axis(idx).visible Then
            AxiPlotX1.get_YAxis(idx).Visible = True
        Else
            AxiPlotX1.get_YAxis(idx).Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Removes all limits first so the peak line is always limit 0, which
    ''' OnLimitLine1PositionChange reads back. The line is placed at peak_val on the Y axis of the
    ''' peak trace.
    ''' </summary>
    Private Sub addPeakLine()
        AxiPlotX1.RemoveAllLimits()

        Dim i As Integer

        Dim idx As Integer = AxiPlotX1.AddLimit()
        AxiPlotX1.get_Limit(idx).Style = CType(1, iPlotLibrary.TxiPlotLimitStyle)
        AxiPlotX1.get_Limit(idx).XAxisName = AxiPlotX1.get_XAxis(0).Name
        AxiPlotX1.get_Limit(idx).YAxisName = AxiPlotX1.get_YAxis(peak_axisNum).Name

        AxiPlotX1.get_Limit(idx).Line1Position = peak_val
        AxiPlotX1.get_Limit(idx).LineStyle = CType(0, iPlotLibrary.TxPenStyle)
        AxiPlotX1.get_Limit(idx).LineWidth = 1
        AxiPlotX1.get_Limit(idx).Color = Convert.ToUInt32(ColorTranslator.ToOle(Color.Yellow))
        AxiPlotX1.get_Limit(idx).Visible = True
        AxiPlotX1.get_Limit(idx).UserCanMove = True

        ' Turns on the toolbar's select mode if it is off, so the user can grab and drag the limit
        ' line.
        If AxiPlotX1.get_ToolBar(0).SelectActive = False Then AxiPlotX1.get_ToolBar(0).DoButtonClickSelect()

        i = AxiPlotX1.GetLabelIndexByName("lblMax")
        ' With no checked trace holding data, peak_name stays empty and the label is cleared.
        If Not peak_name = "" Then
            AxiPlotX1.get_Labels(i).Caption = peak_name & " Max: " & peak_val
        Else
            AxiPlotX1.get_Labels(i).Caption = ""
        End If


    End Sub

    Private Sub AxiPlotX1_OnGotFocusChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnGotFocusChannelEvent) Handles AxiPlotX1.OnGotFocusChannel
        ' Any channel getting focus resets the data cursor to follow all channels.
        AxiPlotX1.get_DataCursor(0).ChannelName = "<All>"
    End Sub
    Private Sub AxiPlotX1_OnClickChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickChannelEvent) Handles AxiPlotX1.OnClickChannel
        highlightChannel(sender, e.index)
    End Sub
    Private Sub AxiPlotX1_OnPopupMenuChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnPopupMenuChannelEvent) Handles AxiPlotX1.OnPopupMenuChannel
        highlightChannel(sender, e.index)
    End Sub

    ''' <summary>
    ''' Clicking the same channel again toggles its width between 1 and 2. Clicking a different
    ''' channel sets the previous one to width 1, ignoring any error, and widens the new one. The
    ''' reset uses width 1, not OptionCfg.line_width. The late-bound Object calls require Option
    ''' Strict Off.
    ''' </summary>
    Private Sub highlightChannel(ByVal cur_object As Object, ByVal cur_index As Integer)
        If cur_index = pre_idx Then

            If cur_object.get_Channel(cur_index).TraceLineWidth = 2 Then
                cur_object.get_Channel(cur_index).TraceLineWidth = 1
            Else
                cur_object.get_Channel(cur_index).TraceLineWidth = 2
            End If


        Else
            If Not pre_idx = 100 Then
                Try
                    cur_object.get_Channel(pre_idx).TraceLineWidth = 1
                Catch ex As Exception

                End Try
            End If
            cur_object.get_Channel(cur_index).TraceLineWidth = 2
        End If

        pre_idx = cur_index
    End Sub

    ''' <summary>
    ''' Maps a trace title to its unit text. Fuel titles follow FFUnit(0), temperature titles follow
    ''' OATUnit(0), and any title not listed gets degrees with EngUnit. For a fuel amount title, an
    ''' FFUnit(0) other than the four listed leaves returnUnit as Nothing, which adds nothing to the
    ''' text joined onto it.
    ''' </summary>
    Private Function SetOptionUnit(ByVal opt_str As String) As String
        Dim returnUnit As String
        Select Case opt_str
            Case "AMP", "AMP2"
                returnUnit = "A"
            Case "BAT", "BAT1", "BAT2"
                returnUnit = "V"

            Case "FF", "LFF", "RFF", "FF2"
                returnUnit = FFUnit(0)
            Case "LFL", "RFL", "USD", "RUSD", "LUSD", "USD2"
                If FFUnit(0) = "GPH" Then
                    returnUnit = "GAL"
                ElseIf FFUnit(0) = "PPH" Then
                    returnUnit = "LB"
                ElseIf FFUnit(0) = "LPH" Then
                    returnUnit = "LITR"
                ElseIf FFUnit(0) = "KPH" Then
                    returnUnit = "KG"
                End If
            Case "F-P", "OILP"
                returnUnit = "PSI"
            Case "HP"
                returnUnit = "%"
            Case "MAP"
                returnUnit = "In/Hg"
            Case "RPM", "LRPM", "RRPM", "NP", "NG"
                returnUnit = "RPM"
            Case "OAT", "CDT", "IAT"
                returnUnit = "º " & OATUnit(0)
            Case "MARK", "..."
                returnUnit = ""
            Case "TORQ"
                returnUnit = "TRQ"
            Case "VFQ1", "VFQ2"
                returnUnit = "V"
            Case "OFQ1", "OFQ2"
                returnUnit = "OHMS"
            Case "HFQ1", "HFQ2"
                returnUnit = "HZ"
            Case Else
                returnUnit = "º " & EngUnit
        End Select

        Return returnUnit
    End Function

    ''' <summary>
    ''' Unless ClickImport is set, the close is cancelled and the form is hidden (minimized when
    ''' isWins98 is set), so the same instance and its plot stay available.
    ''' </summary>
    Private Sub frmNOption_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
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
    Private Sub AxiPlotX1_OnBeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnBeforePrint
        beforePrintSetting(sender)
    End Sub
    Private Sub AxiPlotX1_OnAfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnAfterPrint
        afterPrintSetting(sender)
    End Sub

    ''' <summary>
    ''' Sets OPlotMoveClick and clears the two other flags before showing the modal selection
    ''' dialog, then reads the chosen window from OplotPoints. moveArr is resized to the trace count
    ''' and filled only for enabled traces, and only when the window is non-zero. With a window of
    ''' 0, ReplotAfterConfig draws straight from RawData1.
    ''' </summary>
    Private Sub btMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btMove.Click
        Dim i As Integer

        Dim FormMAverage As New frmMAverageSelect
        PlotMoveClick = False
        RPlotMoveClick = False
        OPlotMoveClick = True
        FormMAverage.ShowDialog(Me)

        movePoint = OplotPoints

        If Not RawData1.isTwin Then
            ReDim moveArr(55)
        Else
            ReDim moveArr(88)
        End If

        If Not movePoint = 0 Then
            If Not RawData1.isTwin Then
                For i = 0 To 55
                    If OptionCfg.S_TraceCfg(i).enabled Then
                        moveArr(i).data = CalMoveAvg(RawData1(i).data, movePoint, 0)
                    End If

                Next i
            Else
                For i = 0 To 88
                    If OptionCfg.T_TraceCfg(i).enabled Then
                        moveArr(i).data = CalMoveAvg(RawData1(i).data, movePoint, 0)
                    End If
                Next
            End If
        End If


        ReplotAfterConfig()

    End Sub


    ''' <summary>
    ''' Reads limit 0, the peak line that addPeakLine creates. CInt rounds the position, so 1234.6
    ''' shows as 1235. The label switches back to "Max" only when that rounded value equals
    ''' peak_val, which happens only when peak_val is a whole number.
    ''' </summary>
    Private Sub AxiPlotX1_OnLimitLine1PositionChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnLimitLine1PositionChangeEvent) Handles AxiPlotX1.OnLimitLine1PositionChange
        Dim i As Integer = AxiPlotX1.GetLabelIndexByName("lblMax")

        Dim currentLimit As Integer = CInt(AxiPlotX1.get_Limit(0).Line1Position)
        AxiPlotX1.get_Labels(i).Caption = peak_name & " Limit: " & currentLimit
        If currentLimit = peak_val Then
            AxiPlotX1.get_Labels(i).Caption = peak_name & " Max: " & peak_val
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_C.Click
        MainForm.MenuViewConfig.PerformClick()
    End Sub

    ''' <summary>
    ''' Every toolbar button click swaps a white background for black and a black one for white.
    ''' Other background colors are left alone.
    ''' </summary>
    Private Sub AxiPlotX1_OnToolBarButtonClick(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnToolBarButtonClickEvent) Handles AxiPlotX1.OnToolBarButtonClick

        If AxiPlotX1.BackGroundColor.Equals(Color.White) Then
            switchColor(sender, Color.Black)
        ElseIf AxiPlotX1.BackGroundColor.Equals(Color.Black) Then
            switchColor(sender, Color.White)
        End If

    End Sub

    Private Sub AxiPlotX1_OnMouseMoveDataCursor(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnMouseMoveDataCursorEvent) Handles AxiPlotX1.OnMouseMoveDataCursor
        MainForm.getCursorPosition(AxiPlotX1)
    End Sub

    ''' <summary>
    ''' The zoom history starts with 51 slots (0 to 50) and grows as needed. Axis 4 is not saved, because OnYAxisMinChange pins
    ''' it.
    ''' </summary>
    Private x_parm(50) As axis_parm
    ''' <summary>
    ''' The y1–y4 arrays hold Y axes 0–3 at the same zoom level as the matching x_parm entry.
    ''' </summary>
    Private y1_parm(50) As axis_parm
    Private y2_parm(50) As axis_parm
    Private y3_parm(50) As axis_parm
    Private y4_parm(50) As axis_parm
    ''' <summary>
    ''' Number of saved zoom states, which is also the slot the next state is written to.
    ''' </summary>
    Private zoom_idx As Integer = 0

    Private Structure axis_parm
        Dim min As Double
        Dim span As Double
    End Structure

    ''' <summary>
    ''' Ratio of the X span before the last zoom to the current span. For example, zooming from a
    ''' span of 100 to 25 gives 4. It returns 1 while no zoom has been recorded.
    ''' </summary>
    Public ReadOnly Property XZoomFactor() As Double
        Get
            If zoom_idx > 0 Then
                Return (x_parm(zoom_idx - 1).span / AxiPlotX1.get_XAxis(0).Span)
            Else
                Return 1
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns 2 while no zoom state has been recorded.
    ''' </summary>
    Public ReadOnly Property StartingXPos() As Integer
        Get
            If zoom_idx > 0 Then
            Else
                Return 2
            End If
        End Get
    End Property

    ''' <summary>
    ''' Pushes the current X axis and Y axes 0–3 before a zoom box is applied. When the stack is
    ''' full, the arrays grow by one slot at a time; for example, the 52nd zoom resizes them to
    ''' indexes 0–51.
    ''' </summary>
    Private Sub AxiPlotX1_OnBeforeZoomBox(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnBeforeZoomBoxEvent) Handles AxiPlotX1.OnBeforeZoomBox
        If zoom_idx > UBound(x_parm) Then
            ReDim Preserve x_parm(zoom_idx)
            ReDim Preserve y1_parm(zoom_idx)
            ReDim Preserve y2_parm(zoom_idx)
            ReDim Preserve y3_parm(zoom_idx)
            ReDim Preserve y4_parm(zoom_idx)
        End If
        x_parm(zoom_idx).min = AxiPlotX1.get_XAxis(0).Min
        x_parm(zoom_idx).span = AxiPlotX1.get_XAxis(0).Span
        y1_parm(zoom_idx).min = AxiPlotX1.get_YAxis(0).Min
        y1_parm(zoom_idx).span = AxiPlotX1.get_YAxis(0).Span
        y2_parm(zoom_idx).min = AxiPlotX1.get_YAxis(1).Min
        y2_parm(zoom_idx).span = AxiPlotX1.get_YAxis(1).Span
        y3_parm(zoom_idx).min = AxiPlotX1.get_YAxis(2).Min
        y3_parm(zoom_idx).span = AxiPlotX1.get_YAxis(2).Span
        y4_parm(zoom_idx).min = AxiPlotX1.get_YAxis(3).Min
        y4_parm(zoom_idx).span = AxiPlotX1.get_YAxis(3).Span

        zoom_idx = zoom_idx + 1

    End Sub

    ''' <summary>
    ''' Pops the most recent saved state and restores all five axes. It does nothing once the stack
    ''' is empty.
    ''' </summary>
    Private Sub btZoomBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btZoomBack.Click
        If zoom_idx > 0 Then
            zoom_idx = zoom_idx - 1
            AxiPlotX1.get_XAxis(0).Min = x_parm(zoom_idx).min
            AxiPlotX1.get_XAxis(0).Span = x_parm(zoom_idx).span
            AxiPlotX1.get_YAxis(0).Min = y1_parm(zoom_idx).min
            AxiPlotX1.get_YAxis(0).Span = y1_parm(zoom_idx).span
            AxiPlotX1.get_YAxis(1).Min = y2_parm(zoom_idx).min
            AxiPlotX1.get_YAxis(1).Span = y2_parm(zoom_idx).span
            AxiPlotX1.get_YAxis(2).Min = y3_parm(zoom_idx).min
            AxiPlotX1.get_YAxis(2).Span = y3_parm(zoom_idx).span
            AxiPlotX1.get_YAxis(3).Min = y4_parm(zoom_idx).min
            AxiPlotX1.get_YAxis(3).Span = y4_parm(zoom_idx).span
        End If
    End Sub
    Private showDataPoint As Boolean = False

    Private Sub AxiPlotX1_OnClickDataCursor(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickDataCursorEvent) Handles AxiPlotX1.OnClickDataCursor

        Dim datacurPos As Double = AxiPlotX1.get_DataCursor(0).ValueX
        ' Repeated clicks at the same X position are not reported again.
        If datacurPos = OldDataCursorPos Then Exit Sub Else OldDataCursorPos = datacurPos

        RaiseEvent movecursor(datacurPos)

    End Sub


    ''' <summary>
    ''' Any Y axis minimum change resets axis 4 to 0, so the marker axis keeps its 0–100 range and
    ''' markers stay at its bottom edge.
    ''' </summary>
    Private Sub AxiPlotX1_OnYAxisMinChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnYAxisMinChangeEvent) Handles AxiPlotX1.OnYAxisMinChange
        AxiPlotX1.get_YAxis(4).Min = 0
    End Sub
End Class
End Namespace
