' Builds and maintains an interactive multi-trace chart of recorded data in an iPlot control.
' initPlot fills it first and ReplotAfterConfig rebuilds it later; both clear all channels, set
' four Y axes from OptionCfg, add one channel per trace through addEachChannel and then add a
' marker channel through AddMark. Each point's X comes from one of three sources chosen by
' AddFlight and ShowSeconds, and initPlot, DrawFlightTrace and DrawMark repeat the same choice so
' points line up with the axis. While channels are added, the highest trace maximum is kept in the
' peak fields, which addPeakLine turns into a draggable line and label. The other handlers keep a
' zoom history, highlight clicked traces, report data-cursor moves through MoveCursor and minimise
' the form instead of closing it, while Option Strict Off lets highlightChannel make late-bound
' calls on a plain Object.
Option Strict Off
Option Explicit On
Imports GALDALOR.Instruments.Common
Imports GALDALOR.Instruments.LED.LEDPanel
Imports AxiPlotLibrary
Imports iPlotLibrary
Namespace EzTrends
Public Class frmOption

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Raised with the data cursor's X value, once at the end of initPlot and afterwards from
    ''' OnClickDataCursor.
    ''' </summary>
    Public Event MoveCursor(ByVal value As Double)
    ''' <summary>
    ''' Last X value passed on by OnClickDataCursor; it starts at -1, so the first click raises
    ''' MoveCursor unless the cursor sits exactly at -1.
    ''' </summary>
    Dim OldDataCursorPos As Double = -1
    ''' <summary>
    ''' Moving-average window read from OplotPoints in btMove_Click; 0 means raw data is drawn, and
    ''' any other value makes DrawFlightTrace read moveArr instead.
    ''' </summary>
    Public movePoint As Integer
    ''' <summary>
    ''' Averaged copies of the traces, indexed like the trace configuration; btMove_Click fills only
    ''' the entries of enabled traces.
    ''' </summary>
    Dim moveArr() As DrawData.data_struct
    Dim total_rec As Long

    ''' <summary>
    ''' Index of the last clicked channel, used by highlightChannel to decide between toggling that
    ''' channel and resetting the previous one.
    ''' </summary>
    Private pre_idx As Integer
    Private plot_title As String
    ''' <summary>
    ''' The peak fields hold the highest maximum among the enabled, checked traces seen in the last
    ''' rebuild: its value, channel, zero-based Y axis and title. peak_val is reset to -1000, so a
    ''' trace whose maximum is below that never becomes the peak.
    ''' </summary>
    Private peak_idx As Integer
    Private peak_val As Double
    Private peak_axisNum As Integer
    Private peak_name As String

    ''' <summary>
    ''' One saved axis range, kept as min and span because the plot axes take them in that form.
    ''' </summary>
    Private Structure axis_parm
        Public min As Double
        Public span As Double
    End Structure

    ''' <summary>
    ''' Zoom history stacks for the X axis and the four Y axes, all indexed by zoom_idx, each with
    ''' 51 entries.
    ''' </summary>
    Private x_parm(50) As axis_parm
    Private y1_parm(50) As axis_parm
    Private y2_parm(50) As axis_parm
    Private y3_parm(50) As axis_parm
    Private y4_parm(50) As axis_parm
    ''' <summary>
    ''' Count of pushed ranges and the next free slot, so the last saved range is at zoom_idx - 1.
    ''' </summary>
    Private zoom_idx As Integer = 0
    Dim showDataPoint As Boolean = False
    ''' <summary>
    ''' Channel index returned by AddChannel in AddMark; it comes after the trace channels, so it is
    ''' 52 in a single layout and 89 in a twin layout.
    ''' </summary>
    Dim mark_channel_idx As Integer
    ''' <summary>
    ''' Y axis 4 follows the four configured axes 0 to 3 and carries only the marker channel.
    ''' </summary>
    Private Const MARK_AXIS_IDX = 4

    Public Sub initPlot()

        ' Channels are cleared before the empty-data check, so with zero records the plot has no
        ' traces while its title and axes keep their earlier settings.
        AxiPlotX1.RemoveAllChannels()
        peak_val = -1000
        peak_name = ""
        total_rec = RawData1.GetTotalRec
        If (total_rec = 0) Then
            Exit Sub
        End If
        If (AddFlight = False) Then
            btMove.Visible = True
        Else
            btMove.Visible = False
        End If

        plot_title = GetPlotTitle()
        AxiPlotX1.TitleText = plot_title

        'set X axis style
        If AddFlight = False Then

            ' Time mode: X is the clock time from GetTIME, shown as hh:mm:ss and starting at the
            ' first record's time.
            If ShowSeconds = False Then
                AxiPlotX1.get_XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.tpfTime
                AxiPlotX1.get_XAxis(0).DateTimeFormat = "hh:mm:ss"
                AxiPlotX1.get_XAxis(0).Min = RawData1.GetTIME(0)
                Dim Total_Seconds As Long = RawData1.CalculateTotalSeconds
                AxiPlotX1.get_XAxis(0).Span = Total_Seconds * 1.1574074074074073E-05
                AxiPlotX1.get_XAxis(0).Title = "TIME"
            Else
                AxiPlotX1.get_XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.tpfNumber
                AxiPlotX1.get_XAxis(0).Min = 0
                AxiPlotX1.get_XAxis(0).Span = RawData1.GetTimeS(total_rec - 1)
                AxiPlotX1.get_XAxis(0).Title = "SECONDS"
                AxiPlotX1.get_XAxis(0).LabelsPrecision = 0
            End If
        Else
            ' AddFlight mode: X is the value of RawData1(i), and the axis spans 0 to total_rec, so
            ' 500 records give an axis from 0 to 500.
            AxiPlotX1.get_XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.tpfNumber
            AxiPlotX1.get_XAxis(0).Min = 0
            AxiPlotX1.get_XAxis(0).Span = total_rec
            AxiPlotX1.get_XAxis(0).Title = "DATA INDEX"
            AxiPlotX1.get_XAxis(0).LabelsPrecision = 0
        End If

        ' Y axes 0 to 3 get their ranges before any channel is attached to them.
        For i As Integer = 0 To 3

            setAxes(i)

        Next

        Dim start_idx As Integer
        Dim end_idx As Integer

        ' The loop count sets how many channels are added: 52 for a single layout, 89 for twin.
        ' addEachChannel takes its index from AddChannel, not from i, so channel n matches trace
        ' configuration n only because the channels were just cleared and are added in order.
        If (RawData1.IsTwin = False) Then
            start_idx = 0
            end_idx = 51
        Else
            start_idx = 0
            end_idx = 88

        End If

        For i As Integer = start_idx To end_idx

            addEachChannel()

        Next

        ' The marker channel must come after all trace channels so its index lands on 52 or 89,
        ' the configuration entry AddMark reads.
        AddMark(AxiPlotX1)

        ' Vertical lines from the GetStarIndexArr array are added only in AddFlight mode, where X
        ' is the record's RawData1 value.
        If AddFlight Then
            Dim starArr() As Integer = RawData1.GetStarIndexArr
            AddVerticalLines(AxiPlotX1, 0, starArr)
        End If

        setYaxestitle()
        ' Errors while reading the data cursor are ignored, and MoveCursor is then not raised;
        ' OldDataCursorPos is not updated here, so a later click at the same X still raises the
        ' event.
        Try
            AxiPlotX1.get_DataCursor(0).Visible = True
            Dim value As Double = AxiPlotX1.get_DataCursor(0).ValueX
            RaiseEvent MoveCursor(value)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Adds the marker channel and fills it from trace 52 (single) or 89 (twin). If that trace is
    ''' disabled, the channel is still added but stays empty with default settings.
    ''' </summary>
    Private Sub AddMark(ByVal plotx As AxiPlotLibrary.AxiPlotX)

        mark_channel_idx = AxiPlotX1.AddChannel

        Dim mark_data As DrawData.data_struct
        Dim shouldShow As Boolean

        If (RawData1.IsTwin = False) Then
            '1DF_Mark
            If (OptionCfg.S_TraceCfg(52).enabled = False) Then Exit Sub
            mark_data = RawData1.GetVariables(52)
            shouldShow = OptionCfg.S_TraceCfg(52).checked
            DrawMark(plotx, mark_data, shouldShow)
        Else
            '2DF_Mark
            If (OptionCfg.T_TraceCfg(89).enabled = False) Then Exit Sub
            mark_data = RawData1.GetVariables(89)
            shouldShow = OptionCfg.T_TraceCfg(89).checked
            DrawMark(plotx, mark_data, shouldShow)

        End If

    End Sub
    ''' <summary>
    ''' Draws one marker for each non-zero value of the marker trace on hidden axis 4, which is
    ''' fixed to 0 to 100. Every point has Y 0, so markers sit at the axis minimum. Zero values
    ''' become null X points and leave gaps, and the trace line itself is always hidden.
    ''' </summary>
    Private Sub DrawMark(ByVal plotx As AxiPlotLibrary.AxiPlotX, ByVal markData As DrawData.data_struct, ByVal showMark As Boolean)

        Dim oneChannel As iPlotLibrary.iPlotChannelX

        oneChannel = plotx.get_Channel(mark_channel_idx)
        oneChannel.TraceVisible = False

        ' A hidden marker channel is also left without any data.
        If (showMark = False) Then
            oneChannel.Visible = False
            oneChannel.VisibleInLegend = False
            oneChannel.MarkersVisible = False
            Exit Sub
        End If

        plotx.get_YAxis(MARK_AXIS_IDX).Min = 0
        plotx.get_YAxis(MARK_AXIS_IDX).Span = 100
        plotx.get_YAxis(MARK_AXIS_IDX).Visible = False

        oneChannel.Visible = True
        oneChannel.VisibleInLegend = True
        oneChannel.MarkersVisible = True
        oneChannel.MarkersAllowIndividual = True
        oneChannel.MarkersSize = 4
        If (RawData1.IsTwin = False) Then
            oneChannel.Name = Single_Title(52)
            oneChannel.TitleText = Single_Title(52)
            oneChannel.Color = ColorTranslator.ToOle(OptionCfg.S_TraceCfg(52).bColor)
        Else
            oneChannel.Name = Twin_Title(89)
            oneChannel.TitleText = Twin_Title(89)
            oneChannel.Color = ColorTranslator.ToOle(OptionCfg.T_TraceCfg(89).bColor)
        End If

        oneChannel.XAxisName = AxiPlotX1.get_XAxis(0).Name
        oneChannel.YAxisName = AxiPlotX1.get_YAxis(MARK_AXIS_IDX).Name

        ' Each point's X is chosen exactly as in initPlot and DrawFlightTrace so the markers line
        ' up with the traces.
        For i As Long = 0 To RawData1.GetTotalRec - 1
            Dim tmp_val As Double

            tmp_val = markData.data(i)
            If (tmp_val = 0) Then
                If AddFlight = False Then
                    If ShowSeconds = False Then
                        oneChannel.AddXNull(RawData1.GetTIME(i))
                    Else
                        oneChannel.AddXNull(RawData1.GetTimeS(i))
                    End If
                Else
                    oneChannel.AddXNull(CDbl(RawData1(i)))
                End If
            Else
                If AddFlight = False Then
                    If ShowSeconds = False Then
                        oneChannel.AddXY(RawData1.GetTIME(i), 0)
                    Else
                        oneChannel.AddXY(RawData1.GetTimeS(i), 0)
                    End If
                Else
                    oneChannel.AddXY(CDbl(RawData1(i)), 0)
                End If


                ' The marker style is set by point index i, which matches the record because
                ' exactly one point, null or real, is added per record. Values 1 to 5 pick a
                ' style; for example, a record with value 4 gets a downward pin. Any other
                ' non-zero value keeps a point at Y 0 with the channel's default marker.
                Select Case tmp_val
                    Case 1
                        'Circle, show mark on More LEFT point
                        oneChannel.DataMarkerStyle(i) = iPlotLibrary.TxiPlotMarkerStyle.tpsEllipse
                    Case 4, 5
                        'Arrow Down, show mark on More LEFT point '320(L-Start), 310 (L-End)
                        oneChannel.DataMarkerStyle(i) = iPlotLibrary.TxiPlotMarkerStyle.tpsPinDown
                    Case 2, 3
                        'Arrow Up, show mark on More RIGHT point '330(R-Start), 340(R-End)
                        oneChannel.DataMarkerStyle(i) = iPlotLibrary.TxiPlotMarkerStyle.tpsPinUp
                End Select
            End If

        Next

    End Sub
    ''' <summary>
    ''' Rebuilds every channel like initPlot but keeps the current X axis, has no early return on
    ''' empty data and adds the peak line, which initPlot does not. A non-zero movePoint adds a
    ''' suffix to the title; for example, 10 appends '( 10 Points Moving Average )'.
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
        Dim end_idx As Integer

        For i As Integer = 0 To 3
            setAxes(i)
        Next

        If (RawData1.IsTwin = False) Then
            For i As Integer = 0 To 51
                addEachChannel()
            Next
        Else
            For i As Integer = 0 To 88
                addEachChannel()
            Next


        End If

        ' The marker channel must again follow the traces, and addPeakLine must run last because
        ' it reads the peak fields that addEachChannel filled.
        AddMark(AxiPlotX1)
        setYaxestitle()
        addPeakLine()

    End Sub

    ''' <summary>
    ''' Shows or hides axes 0 to 3 as OptionCfg.Axis says and builds titles only for the visible
    ''' ones, so a hidden axis keeps whatever title it had.
    ''' </summary>
    Private Sub setYaxestitle()

        Dim yaxe_idx As Integer

        For i As Integer = 0 To 3
            If OptionCfg.Axis(i).visible = True Then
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
    ''' Builds one axis title from every enabled, checked trace whose one-based axis_num equals idx
    ''' + 1, each entry written as 'NAME(unit) ' with a trailing space. Cylinder groups are
    ''' collapsed: in the single layout, traces 0 to 8 add one 'EGT(...)' entry and traces 9 to 17
    ''' add one 'CHT(...)'. The twin layout does the same for four ranges of six. Each group check
    ''' is a substring search on the title built so far.
    ''' </summary>
    Private Sub getYAxisTitle(ByVal idx As Integer)

        Dim j As Integer
        Dim tmp_arr() As String

        Dim all_title As String = ""
        If (RawData1.IsTwin = False) Then
            For j = 0 To 51
                If OptionCfg.S_TraceCfg(j).enabled = True And OptionCfg.S_TraceCfg(j).checked = True And OptionCfg.S_TraceCfg(j).axis_num = idx + 1 Then
                    If j >= 0 And j <= 8 Then
                        '------------------for EGT
                        If all_title.IndexOf("EGT") = -1 Then
                            all_title = all_title & "EGT(" & SetOptionUnit(Single_Title(j)) & ") "
                        End If
                    ElseIf j >= 9 And j <= 17 Then
                        '------------------for CHT
                        If all_title.IndexOf("CHT") = -1 Then
                            all_title = all_title & "CHT(" & SetOptionUnit(Single_Title(j)) & ") "
                        End If
                    Else
                        all_title = all_title & Single_Title(j) & "(" & SetOptionUnit(Single_Title(j)) & ") "
                    End If
                    
                End If
            Next
        Else
            For j = 0 To 88
                If OptionCfg.T_TraceCfg(j).enabled = True And OptionCfg.T_TraceCfg(j).checked = True And OptionCfg.T_TraceCfg(j).axis_num = idx + 1 Then
                    If j >= 0 And j <= 5 Then
                        '------------------for EGT_Left
                        If all_title.IndexOf("LEGT") = -1 Then
                            all_title = all_title & "LEGT(" & SetOptionUnit(Twin_Title(j)) & ") "
                        End If
                    ElseIf j >= 9 And j <= 14 Then
                        '------------------for CHT_Left
                        If all_title.IndexOf("LCHT") = -1 Then
                            all_title = all_title & "LCHT(" & SetOptionUnit(Twin_Title(j)) & ") "
                        End If
                    ElseIf j >= 42 And j <= 47 Then
                        '------------------for EGT_Right
                        If all_title.IndexOf("REGT") = -1 Then
                            all_title = all_title & "REGT(" & SetOptionUnit(Twin_Title(j)) & ") "
                        End If

                    ElseIf j >= 51 And j <= 56 Then
                        '------------------for CHT_Right
                        If all_title.IndexOf("RCHT") = -1 Then
                            all_title = all_title & "RCHT(" & SetOptionUnit(Twin_Title(j)) & ") "
                        End If
                    Else
                        all_title = all_title & Twin_Title(j) & "(" & SetOptionUnit(Twin_Title(j)) & ") "
                    End If

                End If
            Next
        End If

        ' An axis with no matching traces gets an empty title.
        AxiPlotX1.get_YAxis(idx).Title = all_title


    End Sub
    ''' <summary>
    ''' Adds one channel and configures it from the trace entry with the same index. Enabled traces
    ''' get a name, axes, width, colour and data whether they are checked or not; unchecked ones are
    ''' only hidden. Disabled traces stay empty and hidden. Checked traces also compete for the
    ''' peak: a maximum of 2.0E+200 is skipped, and because the test is &gt;=, a later trace with an
    ''' equal maximum replaces an earlier one.
    ''' </summary>
    Private Sub addEachChannel()
        Dim name As String
        Dim axe_idx As Integer
        Dim total_rec As Integer
        Dim tmp_color As Drawing.Color
        Dim bColor As Integer
        Dim tmp_max As Double
        Dim channel As Integer = AxiPlotX1.AddChannel

        If (RawData1.IsTwin = False) Then
            If (OptionCfg.S_TraceCfg(channel).enabled = True) Then
                If OptionCfg.S_TraceCfg(channel).checked = True Then
                    AxiPlotX1.get_Channel(channel).Visible = True
                    AxiPlotX1.get_Channel(channel).VisibleInLegend = True


                    tmp_max = RawData1.GetVariables(channel).max
                    If tmp_max <> 2.0E+200 And tmp_max >= peak_val Then
                        peak_val = tmp_max
                        peak_idx = channel
                        peak_axisNum = OptionCfg.S_TraceCfg(channel).axis_num - 1
                        peak_name = RawData1.GetVariables(channel).title
                    End If
                Else
                    AxiPlotX1.get_Channel(channel).Visible = False
                    AxiPlotX1.get_Channel(channel).VisibleInLegend = False
                End If
                AxiPlotX1.get_Channel(channel).Name = Single_Title(channel)
                AxiPlotX1.get_Channel(channel).TitleText = Single_Title(channel)
                AxiPlotX1.get_Channel(channel).XAxisName = AxiPlotX1.get_XAxis(0).Name
                ' axis_num is one-based, so a value of 1 selects Y axis 0.
                axe_idx = OptionCfg.S_TraceCfg(channel).axis_num - 1
                AxiPlotX1.get_Channel(channel).YAxisName = AxiPlotX1.get_YAxis(axe_idx).Name
                AxiPlotX1.get_Channel(channel).TraceLineWidth = OptionCfg.line_width
                AxiPlotX1.get_Channel(channel).Color = ColorTranslator.ToOle(OptionCfg.S_TraceCfg(channel).bColor)
                AxiPlotX1.get_Channel(channel).MarkersVisible = False
                AxiPlotX1.get_Channel(channel).MarkersSize = 0
                DrawFlightTrace(channel)
            Else '------------------- NOT enable to draw
                AxiPlotX1.get_Channel(channel).Visible = False
                AxiPlotX1.get_Channel(channel).VisibleInLegend = False
            End If
        Else
            ' In the twin layout, any error is shown in a message box and the channel is left as
            ' far as it got; the single-layout branch has no Try block.
            Try
                If (OptionCfg.T_TraceCfg(channel).enabled = True) Then
                    If OptionCfg.T_TraceCfg(channel).checked = True Then
                        AxiPlotX1.get_Channel(channel).Visible = True
                        AxiPlotX1.get_Channel(channel).VisibleInLegend = True


                        tmp_max = RawData1.GetVariables(channel).max
                        If tmp_max <> 2.0E+200 And tmp_max >= peak_val Then
                            peak_val = tmp_max
                            peak_idx = channel
                            peak_axisNum = OptionCfg.T_TraceCfg(channel).axis_num - 1
                            peak_name = RawData1.GetVariables(channel).title
                        End If

                    Else
                        AxiPlotX1.get_Channel(channel).Visible = False
                        AxiPlotX1.get_Channel(channel).VisibleInLegend = False
                    End If
                    AxiPlotX1.get_Channel(channel).Name = Twin_Title(channel)
                    AxiPlotX1.get_Channel(channel).TitleText = Twin_Title(channel)
                    AxiPlotX1.get_Channel(channel).XAxisName = AxiPlotX1.get_XAxis(0).Name
                    axe_idx = OptionCfg.T_TraceCfg(channel).axis_num - 1
                    AxiPlotX1.get_Channel(channel).YAxisName = AxiPlotX1.get_YAxis(axe_idx).Name
                    AxiPlotX1.get_Channel(channel).TraceLineWidth = OptionCfg.line_width
                    AxiPlotX1.get_Channel(channel).Color = ColorTranslator.ToOle(OptionCfg.T_TraceCfg(channel).bColor)
                    AxiPlotX1.get_Channel(channel).MarkersVisible = False
                    AxiPlotX1.get_Channel(channel).MarkersSize = 0
                    DrawFlightTrace(channel)
                Else '------------------- NOT enable to draw
                    AxiPlotX1.get_Channel(channel).Visible = False
                    AxiPlotX1.get_Channel(channel).VisibleInLegend = False

                End If

                Exit Sub
            Catch ex As Exception
                MessageBox.Show(ex.Message, "EzTrends Option Plot")
                Exit Sub
            End Try
        End If
        
    End Sub
    ''' <summary>
    ''' Adds one point per record to channel idx, using raw data when movePoint is 0 and the
    ''' averaged copy otherwise. A value of exactly 2.0E+200 becomes a null X point that breaks the
    ''' line, so the values 500, 2.0E+200, 510 draw two separate pieces.
    ''' </summary>
    Private Sub DrawFlightTrace(ByVal idx As Integer)
        Dim oneLine As DrawData.data_struct

        If (movePoint = 0) Then
            oneLine = RawData1.GetVariables(idx)
        Else
            oneLine = moveArr(idx)
        End If

        ' The loop covers all records, so an averaged array must be at least as long as the raw
        ' data.
        For i As Integer = 0 To RawData1.GetTotalRec - 1
            If oneLine.data(i) = 2.0E+200 Then
                If AddFlight = False Then
                    If ShowSeconds = False Then
                        AxiPlotX1.get_Channel(idx).AddXNull(RawData1.GetTIME(i))
                    Else
                        AxiPlotX1.get_Channel(idx).AddXNull(RawData1.GetTimeS(i))
                    End If
                Else
                    AxiPlotX1.get_Channel(idx).AddXNull(CDbl(RawData1(i)))
                End If
            Else
                If AddFlight = False Then
                    If ShowSeconds = False Then
                        AxiPlotX1.get_Channel(idx).AddXY(RawData1.GetTIME(i), oneLine.data(i))
                    Else
                        AxiPlotX1.get_Channel(idx).AddXY(RawData1.GetTimeS(i), oneLine.data(i))
                    End If
                Else
                    AxiPlotX1.get_Channel(idx).AddXY(CDbl(RawData1(i)), oneLine.data(i))
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Applies one configured Y range, turning max into the span the plot takes: min 100 and max
    ''' 500 give Min 100 and Span 400. isDecimal selects one floating decimal place; otherwise
    ''' labels use fixed whole numbers.
    ''' </summary>
    Private Sub setAxes(ByVal idx As Integer)

        AxiPlotX1.get_YAxis(idx).TrackingEnabled = False
        AxiPlotX1.get_YAxis(idx).Min = OptionCfg.Axis(idx).min
        AxiPlotX1.get_YAxis(idx).Span = OptionCfg.Axis(idx).max - OptionCfg.Axis(idx).min
        If OptionCfg.Axis(idx).isDecimal = True Then
            AxiPlotX1.get_YAxis(idx).LabelsPrecisionStyle = TxiPrecisionStyle.tpsFloatingPrecision
            AxiPlotX1.get_YAxis(idx).LabelsPrecision = 1
        Else
            AxiPlotX1.get_YAxis(idx).LabelsPrecisionStyle = TxiPrecisionStyle.tpsFixedPrecision
            AxiPlotX1.get_YAxis(idx).LabelsPrecision = 0
        End If
        If OptionCfg.Axis(idx).visible = True Then
            AxiPlotX1.get_YAxis(idx).Visible = True
        Else
            AxiPlotX1.get_YAxis(idx).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces all limits with one horizontal line at peak_val on the peak trace's Y axis, which
    ''' the user can drag; OnLimitLine1PositionChange relies on it being limit 0. If no trace
    ''' qualified, the lblMax caption is cleared, but the line still sits at -1000 on whatever axis
    ''' peak_axisNum last held.
    ''' </summary>
    Private Sub addPeakLine()

        AxiPlotX1.RemoveAllLimits()

        Dim limit As Integer = AxiPlotX1.AddLimit

        AxiPlotX1.get_Limit(limit).Style = TxiPlotLimitStyle.tplLine
        AxiPlotX1.get_Limit(limit).XAxisName = AxiPlotX1.get_XAxis(0).Name
        AxiPlotX1.get_Limit(limit).YAxisName = AxiPlotX1.get_YAxis(peak_axisNum).Name
        AxiPlotX1.get_Limit(limit).Line1Position = peak_val
        AxiPlotX1.get_Limit(limit).LineStyle = iPlotLibrary.TxPenStyle.psSolid
        AxiPlotX1.get_Limit(limit).LineWidth = 1
        AxiPlotX1.get_Limit(limit).Color = System.Drawing.ColorTranslator.ToOle(Color.Yellow)
        AxiPlotX1.get_Limit(limit).Visible = True
        AxiPlotX1.get_Limit(limit).UserCanMove = True
        If Not AxiPlotX1.get_ToolBar(0).SelectActive Then
            AxiPlotX1.get_ToolBar(0).DoButtonClickSelect()
        End If
        Dim label_idx As Integer = AxiPlotX1.GetLabelIndexByName("lblMax")
        If peak_name <> "" Then
            AxiPlotX1.get_Labels(label_idx).Caption = peak_name & " Max: " & peak_val
        Else
            AxiPlotX1.get_Labels(label_idx).Caption = ""
        End If
    End Sub

    ''' <summary>
    ''' Whichever channel gains focus, the data cursor is set to cover all channels.
    ''' </summary>
    Private Sub AxiPlotX1_OnGotFocusChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnGotFocusChannelEvent) Handles AxiPlotX1.OnGotFocusChannel
        AxiPlotX1.get_DataCursor(0).ChannelName = "<All>"
    End Sub

    Private Sub AxiPlotX1_OnClickChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickChannelEvent) Handles AxiPlotX1.OnClickChannel
        highlightChannel(sender, e.index)
    End Sub

    Private Sub AxiPlotX1_OnPopupMenuChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnPopupMenuChannelEvent) Handles AxiPlotX1.OnPopupMenuChannel

        highlightChannel(sender, e.index)
    End Sub

    ''' <summary>
    ''' Clicking the same channel again switches its width between 2 and 1, and any width other than
    ''' 2 becomes 2. Clicking another channel sets the previous one back to width 1, ignoring errors
    ''' such as an index that no longer exists, and sets the new one to 2; the reset is skipped when
    ''' pre_idx is 100. Widths set here override OptionCfg.line_width until the next rebuild.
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
                'normallize previous selected channel
                Try
                    cur_object.get_Channel(pre_idx).TraceLineWidth = 1
                Catch ex As Exception

                End Try

            End If

            'highlight current selected channel
            cur_object.get_Channel(cur_index).TraceLineWidth = 2
        End If

        pre_idx = cur_index


    End Sub
    ''' <summary>
    ''' Maps a trace title to the unit used in axis titles. Fuel quantities follow FFUnit(0): GPH
    ''' gives GAL, PPH LB, LPH LITR and KPH KG, while any other value gives an empty unit, as in
    ''' 'LFL() '. A title with no case of its own gets the degree unit built from EngUnit.
    ''' </summary>
    Private Function SetOptionUnit(ByVal opt_str As String) As String


        Dim set_unit As String = ""
        Select Case opt_str
            Case "AMP", "AMP2" 'Ampere
                set_unit = "A"
            Case "BAT", "BAT1", "BAT2"
                set_unit = "V"
            Case "FF", "LFF", "RFF" '--------------------set Fuel Flow Unit
                set_unit = FFUnit(0)
            Case "LFL", "RFL", "USD", "RUSD", "LUSD"          '--------------------set Fuel Low Unit
                If FFUnit(0) = "GPH" Then
                    set_unit = "GAL"
                ElseIf FFUnit(0) = "PPH" Then
                    set_unit = "LB"
                ElseIf FFUnit(0) = "LPH" Then
                    set_unit = "LITR"
                ElseIf FFUnit(0) = "KPH" Then
                    set_unit = "KG"
                End If
            Case "F-P", "OILP"
                set_unit = "PSI"
            Case "HP"
                set_unit = "%"
            Case "MAP"
                set_unit = "In/Hg"
            Case "RPM", "LRPM", "RRPM", "NP", "NG"
                set_unit = "RPM"
            Case "OAT", "CDT", "IAT"
                set_unit = "º " & OATUnit(0)
            Case "MARK", "..."
                set_unit = ""
            Case "TORQ"
                set_unit = "TRQ"
            Case "VFQ1", "VFQ2"
                set_unit = "V"
            Case "OFQ1", "OFQ2"
                set_unit = "OHMS"
            Case "HFQ1", "HFQ2"
                set_unit = "HZ"
            Case Else 'Degree
                set_unit = "º " & EngUnit
        End Select

        Return set_unit
    End Function
    ''' <summary>
    ''' Unless ClickImport is set, closing is cancelled and the form is minimised, so the same
    ''' instance keeps its zoom history, moving-average data and peak fields.
    ''' </summary>
    Private Sub frmNOption_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If EzTrends.ClickImport = False Then
            e.Cancel = True
            Me.WindowState = FormWindowState.Minimized
        Else
            e.Cancel = False
        End If
    End Sub
    ''' <summary>
    ''' Printing is bracketed by beforePrintSetting and afterPrintSetting, each given the plot
    ''' control.
    ''' </summary>
    Private Sub AxiPlotX1_OnBeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnBeforePrint

        beforePrintSetting(sender)
    End Sub

    Private Sub AxiPlotX1_OnAfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnAfterPrint
        afterPrintSetting(sender)

    End Sub

  
    ''' <summary>
    ''' Sets OPlotMoveClick and clears the other two flags before showing frmMAverageSelect modally,
    ''' then reads the chosen window from OplotPoints. moveArr is reallocated every time, dropping
    ''' earlier averages. Only enabled traces are averaged, which fits DrawFlightTrace being called
    ''' only for enabled traces. The plot is rebuilt even for a window of 0, which brings back raw
    ''' data.
    ''' </summary>
    Private Sub btMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMove.Click
        Dim movePlotForm As New frmMAverageSelect

        EzTrends.PlotMoveClick = False
        EzTrends.RPlotMoveClick = False
        EzTrends.OPlotMoveClick = True
        movePlotForm.ShowDialog(Me)
        movePoint = OplotPoints
        'When not use Moving Average, config moveArr with dummy data set
        If RawData1.IsTwin = False Then
            ReDim moveArr(51)
        Else
            ReDim moveArr(88)
        End If
       
        If movePoint <> 0 Then
            '----------------Move Average the data
            If RawData1.IsTwin = False Then
                For p As Integer = 0 To 51
                    If (OptionCfg.S_TraceCfg(p).enabled = True) Then
                        moveArr(p).data = CalMoveAvg(RawData1.GetVariables(p).data, movePoint, 0)
                    End If
                Next
            Else
                For p As Integer = 0 To 88
                    If (OptionCfg.T_TraceCfg(p).enabled = True) Then
                        moveArr(p).data = CalMoveAvg(RawData1.GetVariables(p).data, movePoint, 0)
                    End If
                Next
            End If
        End If
        '-------------------Replot with move point--------------------------------'
        ReplotAfterConfig()

    End Sub


    ''' <summary>
    ''' Shows the dragged line's position rounded to an Integer and brings back the Max caption only
    ''' when that rounded value equals peak_val. For a peak of 385, a drag to 384.6 rounds to 385
    ''' and shows 'Max: 385'; a peak of 385.2 can never match.
    ''' </summary>
    Private Sub AxiPlotX1_OnLimitLine1PositionChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnLimitLine1PositionChangeEvent) Handles AxiPlotX1.OnLimitLine1PositionChange
        Dim label_idx As Integer = AxiPlotX1.GetLabelIndexByName("lblMax")
        Dim limit_val As Integer = CType(AxiPlotX1.get_Limit(0).Line1Position, Integer)
        AxiPlotX1.get_Labels(label_idx).Caption = peak_name & " Limit: " & limit_val
        If limit_val = peak_val Then
            AxiPlotX1.get_Labels(label_idx).Caption = peak_name & " Max: " & peak_val
        End If
    End Sub

    ''' <summary>
    ''' Opens the configuration through the main form's menu item.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_C.Click
        EzTrends.MainForm.MenuViewConfig.PerformClick()
    End Sub

    ''' <summary>
    ''' The clicked button is not checked: every toolbar click swaps a white background for black or
    ''' black for white and leaves any other colour alone.
    ''' </summary>
    Private Sub AxiPlotX1_OnToolBarButtonClick(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnToolBarButtonClickEvent) Handles AxiPlotX1.OnToolBarButtonClick
        If AxiPlotX1.BackGroundColor.Equals(Color.White) Then
            switchColor(sender, Color.Black)
        ElseIf AxiPlotX1.BackGroundColor.Equals(Color.Black) Then
            switchColor(sender, Color.White)
        End If

    End Sub


    ''' <summary>
    ''' The current X range and four Y ranges are pushed before each zoom box, so btZoomBack can
    ''' restore them in reverse order. The stacks hold entries 0 to 50; a zoom box past them is not pushed.
    ''' </summary>
    Private Sub AxiPlotX1_OnBeforeZoomBox(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnBeforeZoomBoxEvent) Handles AxiPlotX1.OnBeforeZoomBox
        If zoom_idx > UBound(x_parm) Then Exit Sub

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
    ''' Pops the most recent saved range into all five axes; if nothing is saved, the click does
    ''' nothing.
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
    ''' <summary>
    ''' Repeated clicks at an unchanged X are not passed on.
    ''' </summary>
    Private Sub AxiPlotX1_OnClickDataCursor(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickDataCursorEvent) Handles AxiPlotX1.OnClickDataCursor
        Dim value As Double = AxiPlotX1.get_DataCursor(0).ValueX
        If value <> OldDataCursorPos Then
            OldDataCursorPos = value

            RaiseEvent MoveCursor(value)

        End If
    End Sub

    ''' <summary>
    ''' Every cursor movement is reported to the main form, without the change check used for
    ''' clicks.
    ''' </summary>
    Private Sub AxiPlotX1_OnMouseMoveDataCursor(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnMouseMoveDataCursorEvent) Handles AxiPlotX1.OnMouseMoveDataCursor
        EzTrends.MainForm.GetCursorPosition(AxiPlotX1)
    End Sub

    ''' <summary>
    ''' Any Y axis minimum change, whichever axis it is on, sets axis 4 back to 0 so the markers
    ''' stay at its bottom edge.
    ''' </summary>
    Private Sub AxiPlotX1_OnYAxisMinChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnYAxisMinChangeEvent) Handles AxiPlotX1.OnYAxisMinChange
        AxiPlotX1.get_YAxis(MARK_AXIS_IDX).Min = 0
    End Sub

End Class
End Namespace
