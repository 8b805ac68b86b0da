' Plots cylinder exhaust temperatures, RPM and a smoothed fuel flow trace for a single engine, or
' for the left and right engines of a twin on two plots. It then searches the visible part of the
' x axis for a lean-find pattern and turns the rows around the peaks into a spreadsheet report.
' initplot must run first: it builds the axes and adds channels through addChannel and
' DrawFlightTrace, and it records the fuel flow channel indices that FindLoP later reads. Each
' Analyze button sets Rit_Engine and calls FindLoP, which walks the rows with Direction, CheckPeak
' and FoundPeaks. FoundPeaks calls CalcSpread, which fills SortedPeaks, the peak order string and
' FF_Spread; the button then copies data with CopyData and writes the header with PopulateHeader.
Option Strict Off
Option Explicit On

Imports iPlotLibrary

Namespace EzPlot7._9
Public Class frmLFData

    Private OldDataCursorPos As Double = -1
    ''' <summary>
    ''' Set by addChannel and read by DrawFlightTrace. Zero means the channel is drawn from
    ''' RawData1; any other value means it is drawn from the smoothed copy in moveArr.
    ''' </summary>
    Public movePoint As Integer
    ''' <summary>
    ''' Smoothed copies of channel data, indexed by source channel number. initplot sizes it to the
    ''' channel count and fills only the fuel flow slots (27, or 23 and 65 on a twin), so only those
    ''' indices may be read with movePoint nonzero.
    ''' </summary>
    Private moveArr() As DrawData.data_struct
    ''' <summary>
    ''' Raised from frmLFData_Closed so the owner can react when this window closes.
    ''' </summary>
    Public Event LFGraph_Close()
    ''' <summary>
    ''' Record count captured in initplot; setAxisX uses it to size the x axis span.
    ''' </summary>
    Private total_rec As Long
    ''' <summary>
    ''' Cylinder count. It bounds every per-cylinder loop in FindLoP, FoundPeaks, CalcSpread and
    ''' both report builders, so cylinders are numbered 1 to cyls.
    ''' </summary>
    Private cyls As Integer
    Private plot_title As String

    ''' <summary>
    ''' Index of the last channel highlighted by highlightChannel. The value 100 means nothing has
    ''' been highlighted yet. The one field serves both plots.
    ''' </summary>
    Private pre_idx As Integer = 100

    Private Structure axis_parm
        Dim min As Double
        Dim span As Double
    End Structure

    ''' <summary>
    ''' Highest EGT seen so far for one cylinder, the row where it occurred, and the raw fuel flow
    ''' at that same row. An EGTVal of 0 means no peak has been recorded yet.
    ''' </summary>
    Public Class LF_Peak
        Public EGTVal As Double
        Public FFVal As Double
        Public Row As Integer
        Public Cyl As Integer
    End Class

    Private x_parm(50) As axis_parm
    Private y1_parm(50) As axis_parm
    Private y2_parm(50) As axis_parm

    ''' <summary>
    ''' Plot channel indices returned by addChannel in initplot. FindLoP reads the fuel flow ones to
    ''' get the channel it tracks for direction.
    ''' </summary>
    Private FF_Chan_Idx As Integer
    Private RPM_Chan_Idx As Integer
    Private RRPM_Chan_Idx As Integer
    Private RFF_Chan_Idx As Integer

    Private Const ROW1 As Integer = 1
    ''' <summary>
    ''' Lower limit for the first record copied into a report; rStart is raised to this value when
    ''' it would fall below it.
    ''' </summary>
    Private Const ROW2 As Integer = 2

    ''' <summary>
    ''' Result of Direction: UP when the later sample is higher, DOWN when it is lower, and LEVEL
    ''' for equal fuel flow samples.
    ''' </summary>
    Public Enum SLOPE
        UP
        LEVEL
        DOWN
    End Enum

    ''' <summary>
    ''' Fuel flow direction at the row FindLoP is currently examining, for the left or single
    ''' engine.
    ''' </summary>
    Private FF_Direction As SLOPE
    ''' <summary>
    ''' Last direction seen for each cylinder. Slots 1 to cyls are used, and FoundPeaks requires
    ''' each of them to be DOWN.
    ''' </summary>
    Private EGT_Direction(9) As SLOPE
    Private EGT_Peak(9) As LF_Peak
    ''' <summary>
    ''' Peaks in time order, written by CalcSpread from slot 1 up. Both engines share this array, so
    ''' it holds whichever engine was analysed last.
    ''' </summary>
    Private SortedPeaks(9) As LF_Peak
    ''' <summary>
    ''' Absolute fuel flow difference between the first and the last cylinder to peak. CalcSpread
    ''' writes it for whichever engine it ran on.
    ''' </summary>
    Private FF_Spread As Double
    ''' <summary>
    ''' Cylinder numbers in the order they peaked, joined by commas, e.g. "2,1,3".
    ''' </summary>
    Private EGT_Peak_Order As String
    Private REGT_Peak(9) As LF_Peak
    Private RSortedPeaks(9) As LF_Peak
    Private REGT_Peak_Order As String
    Private REGT_Direction(9) As SLOPE
    Private RFF_Direction As SLOPE
    ''' <summary>
    ''' Chooses which engine's arrays, text boxes and sheet the shared methods use. It is set by the
    ''' two Analyze buttons and by PopulateHeader, and stays set afterwards.
    ''' </summary>
    Private Rit_Engine As Boolean = False
    ''' <summary>
    ''' True once PopulateHeader has inserted the header rows into the left sheet. It is cleared
    ''' whenever btnCalc clears the sheet, so the rows are inserted only once per fill.
    ''' </summary>
    Private HasTitle As Boolean = False
    Private HasTitleR As Boolean = False
    Private channel_width() As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Prepares both plots and returns False when the fuel flow data cannot be smoothed. In that
    ''' case the matching Analyze buttons are disabled. When AddFlight is set, the channels are
    ''' cleared and none are added, and the function still returns True.
    ''' </summary>
    Public Function initplot() As Boolean
        ' Tab pages 1 and 3 hold the left and right reports and stay disabled until btnCalc or
        ' btnCalcR succeeds. Tab 2 holds the right plot and is enabled only for a twin.
        DataTabs.TabPages(1).Enabled = False
        LF_Data.Visible = False
        DataTabs.TabPages(3).Enabled = False
        LF_DataR.Visible = False

        AxiPlotX1.Visible = True
        AxiPlotX1.RemoveAllChannels()
        AxiPlotXR.RemoveAllChannels()

        If Not RawData1.isTwin Then
            DataTabs.TabPages(2).Enabled = False
            AxiPlotXR.Visible = False
            btnCalcR.Visible = False
        Else
            DataTabs.TabPages(2).Enabled = True
            AxiPlotXR.Visible = True
            btnCalcR.Visible = True
        End If

        DataTabs.SelectedIndex = 0
        ActivePrint(False)
        ' Record and cylinder counts must be set before setAxisX and the analysis, which both read
        ' them.
        total_rec = RawData1.getTotalRec
        cyls = RawData1.Cyl_Num

        plot_title = GetPlotTitle()
        If Not RawData1.isTwin Then
            AxiPlotX1.TitleText = plot_title
        Else
            AxiPlotX1.TitleText = "Left Engine  " + plot_title
            AxiPlotXR.TitleText = "Right Engine  " + plot_title
        End If

        If Not AddFlight Then
            If Not RawData1.isTwin Then
                setAxisX(AxiPlotX1)

                ' 43 slots cover single-engine channels 0 to 42; only slot 27 is filled.
                ReDim moveArr(42)
                Try
                    ' An exception here, for example when channel 27 has no data, ends setup with
                    ' a message and a disabled Analyze button.
                    moveArr(27).data = CalMoveAvg(RawData1.GetVariables(27).data, 2, 2)
                Catch ex As Exception
                    MessageBox.Show("No FF data. Could not do lean find.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnCalc.Enabled = False
                    Return False
                End Try

                ' Both y axes are set before any channel is added, because addChannel binds each
                ' channel to an axis by reading that axis's name.
                For x As Integer = 0 To 1
                    setAxesY(AxiPlotX1, x)
                Next

                Dim start_idx, end_idx As Integer
                start_idx = 0
                end_idx = 8
                ' The cylinder channels are added first, so plot channel k holds source channel k.
                ' FindLoP relies on this when it reads plot channels 0 to cyls-1 as cylinders 1 to
                ' cyls.
                For i As Integer = start_idx To end_idx
                    addChannel(i)
                Next
                RPM_Chan_Idx = addChannel(29)
                ' Adding channel 27 sets movePoint, so this trace is drawn from the smoothed
                ' moveArr(27) and lands on y axis 1.
                FF_Chan_Idx = addChannel(27)
            Else
                setAxisX(AxiPlotX1)
                setAxisX(AxiPlotXR)

                ' 86 slots cover twin channels 0 to 85; only the two fuel flow slots, 23 and 65,
                ' are filled.
                ReDim moveArr(85)
                Try
                    moveArr(23).data = CalMoveAvg(RawData1.GetVariables(23).data, 2, 2)
                    moveArr(65).data = CalMoveAvg(RawData1.GetVariables(65).data, 2, 2)
                Catch ex As Exception
                    MessageBox.Show("No FF data. Could not do lean find.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnCalc.Enabled = False
                    btnCalcR.Enabled = False
                    Return False
                End Try

                For x As Integer = 0 To 1
                    setAxesY(AxiPlotX1, x)
                    setAxesY(AxiPlotXR, x)
                Next

                Dim start_idx, end_idx As Integer
                start_idx = 0
                end_idx = 5
                ' Channels 0 to 5 go to the left plot and become its plot channels 0 to 5.
                For i As Integer = start_idx To end_idx
                    addChannel(i)
                Next
                RPM_Chan_Idx = addChannel(25)
                FF_Chan_Idx = addChannel(23)

                start_idx = 42
                end_idx = 47
                ' addChannel sends source channels 42 and above to the right plot. Because 42 to
                ' 47 are added first there, they become right plot channels 0 to 5, in the same
                ' order FindLoP expects.
                For i As Integer = start_idx To end_idx
                    addChannel(i)
                Next
                RRPM_Chan_Idx = addChannel(67)
                RFF_Chan_Idx = addChannel(65)
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills each y axis title from getYAxisTitle, then on both paths sets fixed titles for the
    ''' EGT/RPM axis and the fuel flow axis, and shows both axes.
    ''' </summary>
    Private Sub setYaxestitle()
        For axis_idx As Integer = 0 To 1
            AxiPlotX1.get_YAxis(axis_idx).Visible = True
            getYAxisTitle(axis_idx)
            If RawData1.isTwin Then
                AxiPlotXR.get_YAxis(axis_idx).Visible = True
                If axis_idx = 0 Then
                    AxiPlotX1.get_YAxis(axis_idx).Title = "LEGTs & LRPM"
                    AxiPlotXR.get_YAxis(axis_idx).Title = "REGTs & RRPM"
                Else
                    AxiPlotX1.get_YAxis(axis_idx).Title = "LFF"
                    AxiPlotXR.get_YAxis(axis_idx).Title = "RFF"
                End If
                AxiPlotXR.get_YAxis(axis_idx).TitleShow = True
            Else
                If axis_idx = 0 Then
                    AxiPlotX1.get_YAxis(axis_idx).Title = "EGTs & RPM"
                Else
                    AxiPlotX1.get_YAxis(axis_idx).Title = "FF"
                End If
            End If
            AxiPlotX1.get_YAxis(axis_idx).TitleShow = True
        Next

    End Sub

    ''' <summary>
    ''' Builds a y axis title from every trace entry that is enabled, checked and assigned to axis
    ''' idx+1. The cylinder groups collapse to a single label, so if EGT channels 0 and 1 are both
    ''' on the axis, "EGT(unit) " appears once and other channels add their own "NAME(unit) ".
    ''' </summary>
    Private Sub getYAxisTitle(ByVal idx As Integer)
        Dim i As Integer
        Dim new_name As String = ""
        If Not RawData1.isTwin Then
            For i = 0 To 42
                If OptionCfg.S_TraceCfg(i).enabled And OptionCfg.S_TraceCfg(i).checked _
                    And OptionCfg.S_TraceCfg(i).axis_num = (idx + 1) Then
                    If i >= 0 And i <= 8 Then
                        ' The IndexOf test keeps a group label from repeating. It works only
                        ' because each group label is added whole the first time.
                        If new_name.IndexOf("EGT") = -1 Then
                            new_name += "EGT(" + SetOptionUnit(Single_Title(i)) + ") "
                        End If
                    ElseIf i >= 9 And i <= 17 Then
                        If new_name.IndexOf("CHT") = -1 Then
                            new_name += "CHT(" + SetOptionUnit(Single_Title(i)) + ") "
                        End If
                    Else
                        new_name += Single_Title(i) + "(" + SetOptionUnit(Single_Title(i)) + ") "
                    End If
                End If
            Next
        Else
            For i = 0 To 85
                If OptionCfg.T_TraceCfg(i).enabled And OptionCfg.T_TraceCfg(i).checked _
                    And OptionCfg.T_TraceCfg(i).axis_num = (idx + 1) Then
                    ' Twin groups are 0-5 left EGT, 9-14 left CHT, 42-47 right EGT and 51-56 right
                    ' CHT. Indices 6-8 and 15-17 fall through to the per-channel label.
                    If i >= 0 And i <= 5 Then
                        If new_name.IndexOf("LEGT") = -1 Then
                            new_name += "LEGT(" + SetOptionUnit(Twin_Title(i)) + ") "
                        End If
                    ElseIf i >= 9 And i <= 14 Then
                        If new_name.IndexOf("LCHT") = -1 Then
                            new_name += "LCHT(" + SetOptionUnit(Twin_Title(i)) + ") "
                        End If
                    ElseIf i >= 42 And i <= 47 Then
                        If new_name.IndexOf("REGT") = -1 Then
                            new_name += "REGT(" + SetOptionUnit(Twin_Title(i)) + ") "
                        End If
                    ElseIf i >= 51 And i <= 56 Then
                        If new_name.IndexOf("RCHT") = -1 Then
                            new_name += "RCHT(" + SetOptionUnit(Twin_Title(i)) + ") "
                        End If
                    Else
                        new_name += Twin_Title(i) + "(" + SetOptionUnit(Twin_Title(i)) + ") "
                    End If
                End If
            Next
        End If
        ' The finished title is written to the left or single plot only, whichever engine the
        ' entries describe.
        AxiPlotX1.get_YAxis(idx).Title = new_name

    End Sub

    ''' <summary>
    ''' Adds source channel chan to a plot and fills it, then returns its plot index. The FF channel
    ''' (27 single, 23 left, 65 right) goes on y axis 1 with movePoint set, so it is drawn smoothed
    ''' and keeps default interpolation. Every other channel goes on axis 0 with linear
    ''' interpolation. If any step throws, the partly built channel is deleted and its index is
    ''' still returned.
    ''' </summary>
    Private Function addChannel(ByVal chan As Integer) As Integer
        ' Reset on each call so that only the FF channel reads smoothed data.
        movePoint = 0
        Dim add_chan_idx As Integer
        If Not RawData1.isTwin Then
            Try
                add_chan_idx = AxiPlotX1.AddChannel
                AxiPlotX1.get_Channel(add_chan_idx).Name = Single_Title(chan)
                AxiPlotX1.get_Channel(add_chan_idx).TitleText = Single_Title(chan)
                Dim yaxisname As String
                Dim axis_idx As Integer
                If chan <> 27 Then
                    axis_idx = 0
                    AxiPlotX1.get_Channel(add_chan_idx).InterpolationStyle = TxiPlotInterpolationStyle.ipsLinear
                Else
                    axis_idx = 1
                    movePoint = 5
                End If

                ' ColorTranslator.ToOle gives the OLE colour integer of the configured trace
                ' colour, which is then converted to UInt32 for the plot component.
                AxiPlotX1.get_Channel(add_chan_idx).Color = _
                    System.Convert.ToUInt32(ColorTranslator.ToOle(OptionCfg.S_TraceCfg(chan).bColor))
                yaxisname = AxiPlotX1.get_YAxis(axis_idx).Name
                AxiPlotX1.get_Channel(add_chan_idx).Visible = True
                AxiPlotX1.get_Channel(add_chan_idx).VisibleInLegend = True
                AxiPlotX1.get_Channel(add_chan_idx).XAxisName = AxiPlotX1.get_XAxis(0).Name
                AxiPlotX1.get_Channel(add_chan_idx).YAxisName = yaxisname
                AxiPlotX1.get_Channel(add_chan_idx).TraceLineWidth = _
                    OptionCfg.line_width
                AxiPlotX1.get_Channel(add_chan_idx).MarkersVisible = False
                AxiPlotX1.get_Channel(add_chan_idx).MarkersSize = 0
                ' The channel must be fully configured, including movePoint, before its points are
                ' added.
                DrawFlightTrace(AxiPlotX1, add_chan_idx, chan)
            Catch ex As Exception
                Me.AxiPlotX1.DeleteChannel(add_chan_idx)
            End Try
        Else                'For TWIN engine
            ' Source channels below 42 belong to the left plot and the rest to the right plot.
            If chan < 42 Then
                Try
                    add_chan_idx = AxiPlotX1.AddChannel
                    AxiPlotX1.get_Channel(add_chan_idx).Name = Twin_Title(chan)
                    AxiPlotX1.get_Channel(add_chan_idx).TitleText = Twin_Title(chan)
                    Dim yaxisname As String
                    Dim axis_idx As Integer
                    axis_idx = OptionCfg.T_TraceCfg(add_chan_idx).axis_num - 1
                    If chan <> 23 Then
                        axis_idx = 0
                        AxiPlotX1.get_Channel(add_chan_idx).InterpolationStyle = TxiPlotInterpolationStyle.ipsLinear
                    Else
                        axis_idx = 1
                        movePoint = 2
                    End If
                    AxiPlotX1.get_Channel(add_chan_idx).Color = _
                        System.Convert.ToUInt32(ColorTranslator.ToOle(OptionCfg.T_TraceCfg(chan).bColor))
                    yaxisname = AxiPlotX1.get_YAxis(axis_idx).Name
                    AxiPlotX1.get_Channel(add_chan_idx).Visible = True
                    AxiPlotX1.get_Channel(add_chan_idx).VisibleInLegend = True
                    AxiPlotX1.get_Channel(add_chan_idx).XAxisName = AxiPlotX1.get_XAxis(0).Name
                    AxiPlotX1.get_Channel(add_chan_idx).YAxisName = yaxisname
                    AxiPlotX1.get_Channel(add_chan_idx).TraceLineWidth = _
                        OptionCfg.line_width
                    AxiPlotX1.get_Channel(add_chan_idx).MarkersVisible = False
                    AxiPlotX1.get_Channel(add_chan_idx).MarkersSize = 0
                    DrawFlightTrace(AxiPlotX1, add_chan_idx, chan)
                Catch ex As Exception
                    Me.AxiPlotX1.DeleteChannel(add_chan_idx)
                End Try
            Else
                Try
                    add_chan_idx = AxiPlotXR.AddChannel
                    AxiPlotXR.get_Channel(add_chan_idx).Name = Twin_Title(chan)
                    AxiPlotXR.get_Channel(add_chan_idx).TitleText = Twin_Title(chan)
                    Dim yaxisname As String
                    Dim axis_idx As Integer
                    axis_idx = OptionCfg.T_TraceCfg(add_chan_idx).axis_num - 1
                    If chan <> 65 Then
                        axis_idx = 0
                        AxiPlotXR.get_Channel(add_chan_idx).InterpolationStyle = TxiPlotInterpolationStyle.ipsLinear
                    Else
                        axis_idx = 1
                        movePoint = 2
                    End If
                    AxiPlotXR.get_Channel(add_chan_idx).Color = _
                        System.Convert.ToUInt32(ColorTranslator.ToOle(OptionCfg.T_TraceCfg(chan).bColor))
                    yaxisname = AxiPlotX1.get_YAxis(axis_idx).Name
                    AxiPlotXR.get_Channel(add_chan_idx).Visible = True
                    AxiPlotXR.get_Channel(add_chan_idx).VisibleInLegend = True
                    AxiPlotXR.get_Channel(add_chan_idx).XAxisName = AxiPlotXR.get_XAxis(0).Name
                    AxiPlotXR.get_Channel(add_chan_idx).YAxisName = yaxisname
                    AxiPlotXR.get_Channel(add_chan_idx).TraceLineWidth = _
                        OptionCfg.line_width
                    AxiPlotXR.get_Channel(add_chan_idx).MarkersVisible = False
                    AxiPlotXR.get_Channel(add_chan_idx).MarkersSize = 0
                    DrawFlightTrace(AxiPlotXR, add_chan_idx, chan)
                Catch ex As Exception
                    Me.AxiPlotXR.DeleteChannel(add_chan_idx)
                End Try
            End If
        End If
        Return add_chan_idx
    End Function

    ''' <summary>
    ''' Appends one point per record, so plot point i is record i. CheckPeak depends on this when it
    ''' uses a plot row as a RawData1 index. Values equal to 2.0E+200 become gaps through AddXNull.
    ''' X is time of day from getTIME, seconds from getTimeS when ShowSeconds is set, or the record
    ''' index when AddFlight is set, which matches the axis built by setAxisX.
    ''' </summary>
    Private Sub DrawFlightTrace(ByVal axplot As AxiPlotLibrary.AxiPlotX, ByVal plot_idx As Integer, ByVal eng_chan As Integer)
        Dim data_x As DrawData.data_struct
        Dim i As Integer
        If movePoint = 0 Then
            data_x = RawData1.GetVariables(eng_chan)
        Else
            data_x = moveArr(eng_chan)
        End If

        ' The source array must hold at least getTotalRec values, including the smoothed copies in
        ' moveArr.
        For i = 0 To RawData1.getTotalRec - 1
            If data_x.data(i) = 2.0E+200 Then
                If Not AddFlight Then
                    If Not ShowSeconds Then
                        axplot.get_Channel(plot_idx).AddXNull(RawData1.getTIME(i))
                    Else
                        axplot.get_Channel(plot_idx).AddXNull(RawData1.getTimeS(i))
                    End If
                Else
                    axplot.get_Channel(plot_idx).AddXNull(RawData1.getIndex(i))
                End If
            Else
                If Not AddFlight Then
                    If Not ShowSeconds Then
                        axplot.get_Channel(plot_idx).AddXY(RawData1.getTIME(i), data_x.data(i))
                    Else
                        axplot.get_Channel(plot_idx).AddXY(RawData1.getTimeS(i), data_x.data(i))
                    End If
                Else
                    axplot.get_Channel(plot_idx).AddXY(RawData1.getIndex(i), data_x.data(i))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Axis 1 is the fuel flow scale from 0 to 40 with one decimal. Axis 0 is the EGT scale from
    ''' 850 to 1700 (min 850 plus span 850) with integer labels. Tracking is turned off so the
    ''' ranges stay fixed.
    ''' </summary>
    Private Sub setAxesY(ByVal axiplot As AxiPlotLibrary.AxiPlotX, ByVal idx As Integer)
        axiplot.get_YAxis(idx).TrackingEnabled = False
        If idx = 1 Then
            axiplot.get_YAxis(idx).Min = 0
            axiplot.get_YAxis(idx).Span = 40
            axiplot.get_YAxis(idx).LabelsPrecisionStyle = TxiPrecisionStyle.psNumNormalized
            axiplot.get_YAxis(idx).LabelsPrecision = 1
            If Not RawData1.isTwin Then
                axiplot.get_YAxis(idx).Title = Single_Title(27) + " (" + SetOptionUnit(Single_Title(27)) + ") "
            Else
                ' On a twin, the plot object passed in decides whether the left or the right
                ' channel titles and units are used.
                If axiplot Is AxiPlotX1 Then
                    axiplot.get_YAxis(idx).Title = Twin_Title(23) + " (" + SetOptionUnit(Twin_Title(23)) + ") "
                Else
                    axiplot.get_YAxis(idx).Title = Twin_Title(65) + " (" + SetOptionUnit(Twin_Title(65)) + ") "
                End If

            End If
        Else
            axiplot.get_YAxis(idx).Min = 850
            axiplot.get_YAxis(idx).Span = 850
            axiplot.get_YAxis(idx).LabelsPrecisionStyle = TxiPrecisionStyle.psNumInteger
            axiplot.get_YAxis(idx).LabelsPrecision = 0
            axiplot.get_YAxis(idx).Title = "EGTs"
            If Not RawData1.isTwin Then
                axiplot.get_YAxis(idx).Title = "EGTs (" + SetOptionUnit(Single_Title(0)) + ") "
            Else
                If axiplot Is AxiPlotX1 Then
                    axiplot.get_YAxis(idx).Title = "LEGTs (" + SetOptionUnit(Twin_Title(0)) + ") "
                Else
                    axiplot.get_YAxis(idx).Title = "REGTs (" + SetOptionUnit(Twin_Title(42)) + ") "
                End If
            End If
        End If
        axiplot.get_YAxis(idx).Visible = True
    End Sub

    '-------------------------------------------------------------
    'Name: SetOptionUnit
    'Type: Function
    'Input: Channel name - opt_str
    'Output: Channel unit - return_str
    'Description: This function is to set unit for each channel.
    '-------------------------------------------------------------
    Private Function SetOptionUnit(ByVal opt_str As String) As String
        Dim return_str As String
        ' The title string picks the unit. FF-type names use FFUnit(0), OAT/CDT/IAT use
        ' OATUnit(0), MARK and "..." get none, and every name not listed, which includes the EGT
        ' and CHT titles, falls to the engine temperature unit EngUnit.
        Select Case opt_str
            Case "AMP", "AMP2"
                return_str = "A"
            Case "BAT", "BAT1", "BAT2"
                return_str = "V"
            Case "FF", "LFF", "RFF", "LFL", "RFL", "USD", "RUSD", "LUSD", "USD2", "FF2"
                return_str = FFUnit(0)
            Case "F-P", "OILP"
                return_str = "PSI"
            Case "HP"
                return_str = "%"
            Case "MAP"
                return_str = "In/Hg"
            Case "RPM", "LRPM", "RRPM"
                return_str = "RPM"
            Case "OAT", "CDT", "IAT"
                return_str = "º " + OATUnit(0)
            Case "MARK", "..."
                return_str = ""
            Case Else
                return_str = "º " + EngUnit
        End Select
        Return return_str
    End Function

    ''' <summary>
    ''' Both plots share this handler; the plot that raised the event is passed on so only it is
    ''' adjusted.
    ''' </summary>
    Private Sub AxiPlotX_OnBeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnBeforePrint, AxiPlotXR.OnBeforePrint
        beforePrintSetting(sender)
    End Sub

    Private Sub AxiPlotX_OnAfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnAfterPrint, AxiPlotXR.OnAfterPrint
        afterPrintSetting(sender)
    End Sub

    ''' <summary>
    ''' Switches the clicked plot's background between white and black. Any other background colour
    ''' is left unchanged. The sender is late bound, which Option Strict Off allows.
    ''' </summary>
    Private Sub AxiPlotX1_OnToolBarButtonClick(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnToolBarButtonClickEvent) Handles AxiPlotX1.OnToolBarButtonClick, AxiPlotXR.OnToolBarButtonClick
        If sender.BackGroundColor.Equals(Color.White) Then
            switchColor(sender, Color.Black)
        ElseIf sender.BackGroundColor.Equals(Color.Black) Then
            switchColor(sender, Color.White)
        End If
    End Sub

    ''' <summary>
    ''' Compares the sample at row with a later one: 5 rows ahead for Cyl 0, which is the fuel flow
    ''' channel, and 1 row ahead for a cylinder. For example, FF 12.0 at row 100 and 11.5 at row 105
    ''' gives DOWN, and EGT 1400 then 1410 gives UP.
    ''' </summary>
    Private Function Direction(ByRef Channel As iPlotLibrary.iPlotChannelX, ByVal row As Integer, ByVal Cyl As Integer) As SLOPE
        Dim Y1, Y2 As Double
        Y1 = Channel.DataY(row)

        If Cyl = 0 Then
            Y2 = Channel.DataY(row + 5)
        Else
            Y2 = Channel.DataY(row + 1)
        End If


        If Y2 > Y1 Then
            Return SLOPE.UP
        ElseIf Y1 > Y2 Then
            Return SLOPE.DOWN
        End If
        ' When the two samples are equal, a cylinder keeps the direction already stored in
        ' EGT_Direction or REGT_Direction for that cylinder. This is so a flat top does not count
        ' as falling. The fuel flow channel reports LEVEL instead.
        If Cyl > 0 Then
            If Rit_Engine Then Return REGT_Direction(Cyl)
            Return EGT_Direction(Cyl)
        Else
            Return SLOPE.LEVEL
        End If
    End Function

    ''' <summary>
    ''' Records the current cylinder direction, then keeps the highest sample as that cylinder's
    ''' peak. The same row number serves as both plot point index and record index, because
    ''' DrawFlightTrace adds one point per record. FFVal comes from the raw fuel flow through
    ''' GetValue, not from the smoothed trace.
    ''' </summary>
    Private Sub CheckPeak(ByRef Channel As iPlotLibrary.iPlotChannelX, ByVal row As Integer, ByVal Cyl As Integer)
        If Not Rit_Engine Then
            EGT_Direction(Cyl) = Direction(Channel, row, Cyl)
            Dim YData As Double
            YData = Channel.DataY(row)
            ' The test is strictly greater than, so when two samples share the maximum the earlier
            ' row stays as the peak.
            If YData > EGT_Peak(Cyl).EGTVal Then
                EGT_Peak(Cyl).EGTVal = YData
                EGT_Peak(Cyl).Row = row

                If Not RawData1.isTwin Then
                    EGT_Peak(Cyl).FFVal = GetValue(row, 27)
                Else
                    EGT_Peak(Cyl).FFVal = GetValue(row, 23)
                End If

            End If
        Else
            REGT_Direction(Cyl) = Direction(Channel, row, Cyl)
            Dim YData As Double
            YData = Channel.DataY(row)
            If YData > REGT_Peak(Cyl).EGTVal Then
                REGT_Peak(Cyl).EGTVal = YData
                REGT_Peak(Cyl).Row = row
                REGT_Peak(Cyl).FFVal = GetValue(row, 65)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Clears peak slots 0 to 9 and sets their directions to LEVEL for the engine chosen by
    ''' Rit_Engine. A cleared EGTVal of 0 marks a cylinder as having no peak. EGT_Peak_Order is
    ''' emptied on every call.
    ''' </summary>
    Private Sub InitLF()
        Dim i As Integer
        For i = 0 To 9
            If Not Rit_Engine Then
                EGT_Peak(i) = New LF_Peak
                EGT_Peak(i).EGTVal = 0
                EGT_Peak(i).FFVal = 0
                EGT_Peak(i).Row = 0
                EGT_Peak(i).Cyl = i
                EGT_Direction(i) = SLOPE.LEVEL
            Else
                REGT_Peak(i) = New LF_Peak
                REGT_Peak(i).EGTVal = 0
                REGT_Peak(i).FFVal = 0
                REGT_Peak(i).Row = 0
                REGT_Peak(i).Cyl = i
                REGT_Direction(i) = SLOPE.LEVEL
            End If
        Next
        EGT_Peak_Order = ""
        If Rit_Engine Then REGT_Peak_Order = ""

    End Sub

    ''' <summary>
    ''' Exchanges two references in SortedPeaks; the LF_Peak objects themselves are left as they
    ''' are.
    ''' </summary>
    Private Sub swap_peaks(ByVal first As Integer, ByVal second As Integer)
        Dim tempFirst As New LF_Peak
        tempFirst = SortedPeaks(first)
        SortedPeaks(first) = SortedPeaks(second)
        SortedPeaks(second) = tempFirst
    End Sub

    ''' <summary>
    ''' Copies every peak with a positive EGT, from cylinders 1 to 9, into SortedPeaks from slot 1
    ''' up. It then sorts slots 1 to cyls by Row, builds the order string and takes the spread from
    ''' the first and last entries. Example: cyl 1 at row 120 with FF 11.8, cyl 2 at row 110 with FF
    ''' 12.4, cyl 3 at row 130 with FF 11.2 sort to "2,1,3", giving a spread of |12.4 - 11.2| = 1.2.
    ''' </summary>
    Private Sub CalcSpread()
        Dim FFSMax As Double
        Dim FFSMin As Double
        Dim i As Integer, j As Integer

        i = 1
        For j = 1 To 9
            If Not Rit_Engine Then
                ' Only peaks with a positive EGT value are copied, so an unset slot counts as not
                ' found. The sort and the order string read slots 1 to cyls, so they depend
                ' on each of those slots having been filled.
                If EGT_Peak(j).EGTVal > 0 Then
                    SortedPeaks(i) = EGT_Peak(j)
                    i += 1
                End If
            Else
                If REGT_Peak(j).EGTVal > 0 Then
                    SortedPeaks(i) = REGT_Peak(j)
                    i += 1
                End If
            End If
        Next

        ' Bubble sort by row: cyls-1 passes over adjacent pairs move the latest peak to slot cyls.
        For i = 1 To cyls - 1
            For j = 1 To cyls - 1
                If SortedPeaks(j).Row > SortedPeaks(j + 1).Row Then
                    swap_peaks(j, j + 1)
                End If
            Next
        Next

        EGT_Peak_Order = ""
        REGT_Peak_Order = ""
        For i = 1 To cyls
            If Not Rit_Engine Then
                EGT_Peak_Order = EGT_Peak_Order & SortedPeaks(i).Cyl & ","
            Else
                REGT_Peak_Order = REGT_Peak_Order & SortedPeaks(i).Cyl & ","
            End If
        Next
        If Not Rit_Engine Then
            ' Trim removes the trailing comma left by the loop, so "2,1,3," becomes "2,1,3".
            EGT_Peak_Order = EGT_Peak_Order.Trim(","c)
        Else
            REGT_Peak_Order = REGT_Peak_Order.Trim(","c)
        End If

        FFSMin = SortedPeaks(1).FFVal
        FFSMax = SortedPeaks(cyls).FFVal
        ' Earliest minus latest, made positive below, so the spread does not depend on which peak
        ' had more fuel flow.
        FF_Spread = FFSMin - FFSMax
        If FF_Spread < 0 Then FF_Spread = -FF_Spread
    End Sub

    ''' <summary>
    ''' Succeeds only when every cylinder 1 to cyls has a recorded peak and is now falling. It stops
    ''' at the first cylinder that fails. On success it calls CalcSpread, so SortedPeaks and the
    ''' order string are ready when FindLoP returns True.
    ''' </summary>
    Private Function FoundPeaks() As Boolean
        Dim i As Integer
        Dim cnt As Integer = 0

        For i = 1 To cyls
            If Not Rit_Engine Then
                If EGT_Peak(i).EGTVal > 0 And EGT_Direction(i) = SLOPE.DOWN Then
                    cnt += 1
                Else
                    Return False        'we're done. not ideal peaks/pattern.
                End If
            Else
                If REGT_Peak(i).EGTVal > 0 And REGT_Direction(i) = SLOPE.DOWN Then
                    cnt += 1
                Else
                    Return False        'we're done. not ideal peaks/pattern.
                End If
            End If
        Next
        CalcSpread() 'We have found ideal peaks. Now calculate the spread.
        Return True
    End Function

    ''' <summary>
    ''' Scans the records shown on the current engine's x axis. On rows where the fuel flow is
    ''' falling or level, each cylinder's sample goes through CheckPeak and FoundPeaks is tested. On
    ''' a rising row any partial peaks are cleared, so all cylinders must peak and turn down within
    ''' one run of non-rising fuel flow. It returns True at the first row that completes the pattern
    ''' and shows a message on every failure path.
    ''' </summary>
    Private Function FindLoP(ByRef sp As DataGridView) As Boolean
        Dim myTotal, p1, p2, i, k As Integer
        Dim xAxis As iPlotLibrary.iPlotAxisX
        Dim vDataView As iPlotLibrary.iPlotDataViewX
        Dim vXAxisMin, vXAxisMax As Integer

        InitLF() 'clear flags
        Try
            If Not Rit_Engine Then
                xAxis = AxiPlotX1.get_XAxis(0) 'Get the x axis 
                vDataView = AxiPlotX1.get_DataView(0)

            Else
                xAxis = AxiPlotXR.get_XAxis(0) 'Get the x axis
                vDataView = AxiPlotXR.get_DataView(0)
            End If
            myTotal = sp.Rows.Count - 1 'get total row
            'set the start and stop index.
            vXAxisMin = RawData1.getDataIndex(xAxis.Min)
            vXAxisMax = RawData1.getDataIndex(xAxis.Max) - 1
            Try
                'Make it non-interpolated for FF series on screen
                If Not Rit_Engine Then
                    AxiPlotX1.get_Channel(FF_Chan_Idx).InterpolationStyle = TxiPlotInterpolationStyle.ipsNone
                Else
                    AxiPlotXR.get_Channel(RFF_Chan_Idx).InterpolationStyle = TxiPlotInterpolationStyle.ipsNone
                End If
            Catch ex As Exception
            End Try

            ' More than two records must be in view. For example, a window of 10 to 12 gives 2 and
            ' is rejected.
            If vXAxisMax - vXAxisMin > 2 Then

                For i = vXAxisMin To vXAxisMax
                    If Not Rit_Engine Then
                        FF_Direction = Direction(AxiPlotX1.get_Channel(FF_Chan_Idx), i, 0)
                    Else
                        RFF_Direction = Direction(AxiPlotXR.get_Channel(RFF_Chan_Idx), i, 0)
                    End If

                    If Not Rit_Engine Then
                        If FF_Direction = SLOPE.DOWN Or FF_Direction = SLOPE.LEVEL Then
                            If Not RawData1.isTwin Then
                                p1 = 0
                                p2 = 0 + cyls - 1
                            Else
                                p1 = 0
                                p2 = 0 + cyls - 1
                            End If

                            For k = p1 To p2
                                ' Plot channel k holds cylinder k+1, because initplot adds the
                                ' cylinder channels first and in order.
                                CheckPeak(AxiPlotX1.get_Channel(k), i, k + 1)
                            Next

                            If FoundPeaks() Then
                                Return True
                            End If
                        Else
                            ' A rising row can still complete the pattern when the last cylinder
                            ' turned down on the previous row.
                            If FoundPeaks() Then
                                Return True
                            Else
                                ' Rising fuel flow breaks the run, so all peaks and directions
                                ' start over.
                                InitLF()
                            End If
                        End If
                    Else
                        If RFF_Direction = SLOPE.DOWN Or RFF_Direction = SLOPE.LEVEL Then
                            p1 = 0
                            ' This works out to cyls - 1: right plot channels 0 to cyls-1 hold
                            ' source channels 42 onward.
                            p2 = 42 + cyls - 1 - 42
                            For k = p1 To p2
                                CheckPeak(AxiPlotXR.get_Channel(k), i, k + 1)
                            Next

                            If FoundPeaks() Then
                                Return True
                            End If
                        Else
                            If FoundPeaks() Then
                                Return True
                            Else
                                InitLF()
                            End If
                        End If
                    End If
                Next
            Else
                MessageBox.Show("Too little data available.  Report aborted!", "Lean Find Analysis", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("Unable to locate Lean Find data.  Please revise selection area.", "Lean Find Analysis", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        'If we got here, there's no set of peaks.
        MessageBox.Show("Unable to locate Lean Find data.  Please revise selection area.", "Lean Find Analysis", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function

    ''' <summary>
    ''' Returns the raw recorded value, which may be the 2.0E+200 gap marker.
    ''' </summary>
    Private Function GetValue(ByVal data_idx As Integer, ByVal chan_idx As Integer) As Double
        Return RawData1.GetVariables(chan_idx).data(data_idx)
    End Function

    ''' <summary>
    ''' Copies one channel into report column col of the current engine's sheet: its title in row 1
    ''' and its values for records rStart to rEnd from row 2 down, then moves col to the next column.
    ''' </summary>
    Private Sub CopyData(ByRef col As Integer, ByVal rStart As Integer, ByVal rEnd As Integer, ByVal chan As Integer)
        Dim sheet As OWC.Worksheet = If(Rit_Engine, LF_DataR, LF_Data).ActiveSheet
        Dim chan_data As DrawData.data_struct = RawData1.GetVariables(chan)
        For r As Integer = rStart To rEnd
            ' Column letters come from Chr(96 + col), so col 2 is "b" and col must stay within 1
            ' to 26. Record r goes to sheet row r - rStart + 2; with rStart 100, record 100 lands
            ' in row 2. Gap markers are written as empty cells.
            sheet.Range(Chr(96 + col) & (r - rStart + 2)).Value = IIf(chan_data.data(r) = 2.0E+200, "", chan_data.data(r))
        Next
        sheet.Range(Chr(96 + col) & 1).Value = chan_data.title
        col += 1
    End Sub

    ''' <summary>
    ''' Builds the left or single engine report: it finds the peaks, copies the records from 10
    ''' before the first peak to 10 after the last into LF_Data, then writes the header and opens
    ''' report tab 1. Column a holds time, b fuel flow, then two columns per cylinder, then three
    ''' extra channels.
    ''' </summary>
    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        Dim SPWks As DataGridView
        Dim Row As DataGridViewRow
        Dim RowPtr, TimeRow, j As Long
        Dim StartRow, EndRow, CellCount, DataRow As Integer
        Dim rStart, rEnd As Integer

        ' Must be set before FindLoP, because every shared method picks its arrays and plot from
        ' Rit_Engine.
        Rit_Engine = False
        Try
            SPWks = RawData1.dgvCsvsheet

            Try
                If Not FindLoP(SPWks) Then
                    Me.DataTabs.TabPages(1).Enabled = False
                    LF_Data.Visible = False
                    tbPeakOrder.Text = ""
                    tbSpread.Text = ""
                    Return      'we haven't found a set of peaks
                End If
            Catch ex As Exception   ' we haven't found a set of peaks
                Return
            End Try

            Try
                With SPWks.Rows
                    CellCount = cyls * 2 + 4            'get the number of columns to use, 4 extra use for one plot and two columns
                    If Not RawData1.isTwin() Then
                        StartRow = 0                    'start row in data array
                        EndRow = 9                     'end row in data array
                    Else
                        StartRow = 0
                        EndRow = 9
                    End If
                    DataRow = 1

                    InitTextFields()
                    ' Example: first peak at row 5 and last at row 300 gives 205 and 310. rStart
                    ' is raised to ROW2 and rEnd is lowered to the last grid row when the grid has
                    ' fewer rows.
                    rStart = SortedPeaks(1).Row - 10
                    rEnd = SortedPeaks(cyls).Row + 10

                    If rStart < ROW2 Then rStart = ROW2
                    If rEnd > .Count - 1 Then rEnd = .Count - 1
                    'Copy time 
                    LF_Data.ActiveSheet.Protection.Enabled = False
                    ' Clearing removes any earlier header as well, so HasTitle is reset and
                    ' PopulateHeader will insert the header rows again.
                    LF_Data.ActiveSheet.UsedRange.Clear()
                    HasTitle = False
                    LF_Data.ActiveSheet.Range("a1").ColumnWidth = 55
                    LF_Data.ActiveSheet.Range("a" & 1).EntireRow.Font.Size = 8
                    LF_Data.ActiveSheet.Range("a" & 1).EntireRow.Font.Bold = True
                    LF_Data.ActiveSheet.Range("a" & 1).EntireColumn.Font.Size = 8
                    LF_Data.ActiveSheet.Range("a" & 1).Select()

                    Me.LF_Data.ActiveSheet.Range("a" & 2).FreezePanes()
                    Me.LF_Data.ActiveSheet.Range("a" & 1).Value = "Time"
                    tbTailNo.Text = AircraftID.Trim("_"c)
                    tbPeakOrder.Text = EGT_Peak_Order
                    ' FF_Spread was just computed by FindLoP for this engine.
                    tbSpread.Text = FF_Spread.ToString("F1") + " " + FFUnit(0)

                    Try
                        If Not RawData1.isTwin Then
                            tbOAT.Text = GetValue(rStart, 24).ToString() + " " + OATUnit(0)
                        Else
                            tbOAT.Text = GetValue(rStart, 85).ToString() + " " + OATUnit(0)
                        End If
                    Catch ex As Exception
                    End Try
                    tbEngStart.Text = FltDate(0) + " " + FltTime(0)
                    lblEDMType.Text = "TELVERIA EDM-" + ModelNum

                    TimeRow = 2
                    ' Grid rows and records share the same index, so cell 1 of grid row RowPtr is
                    ' the time of record RowPtr.
                    For RowPtr = rStart To rEnd
                        Row = .Item(RowPtr)
                        LF_Data.ActiveSheet.Range("a" & TimeRow).Value = Row.Cells(1).Value
                        TimeRow += 1
                    Next

                    DataRow = 2
                    If Not RawData1.isTwin Then
                        CopyData(DataRow, rStart, rEnd, 27)
                    Else
                        CopyData(DataRow, rStart, rEnd, 23)
                    End If

                    ' Each cylinder adds two columns, one from StartRow (counting from 0) and one
                    ' from EndRow (counting from 9). For 4 cylinders that is 0, 9, 1, 10, 2, 11,
                    ' 3, 12. Each counter advances only after its copy succeeds.
                    For j = 1 To cyls       'get EGT and RPM data from each cylinder
                        Try
                            CopyData(DataRow, rStart, rEnd, StartRow)
                            StartRow += 1
                        Catch ex As Exception
                        End Try
                        Try
                            CopyData(DataRow, rStart, rEnd, EndRow)
                            EndRow += 1
                        Catch ex As Exception

                        End Try
                    Next

                    ' The three trailing channels share one Try, so a failure skips the ones after
                    ' it.
                    If Not RawData1.isTwin Then
                        Try
                            CopyData(DataRow, rStart, rEnd, 29)
                            CopyData(DataRow, rStart, rEnd, 30)
                            CopyData(DataRow, rStart, rEnd, 18)
                        Catch ex As Exception
                        End Try
                    Else
                        Try
                            CopyData(DataRow, rStart, rEnd, 25)
                            CopyData(DataRow, rStart, rEnd, 24)
                            CopyData(DataRow, rStart, rEnd, 18)
                        Catch ex As Exception
                        End Try
                    End If

                    'justify the column width
                    LF_Data.ActiveSheet.Range("b1:" & Chr(97 + DataRow - 1) & "1").ColumnWidth = 40
                    LF_Data.ActiveSheet.Protection.Enabled = True
                    ' PopulateHeader inserts 8 rows above the data, so "Time" moves from row 1 to
                    ' row 9.
                    PopulateHeader(LF_Data)
                    Me.DataTabs.TabPages(1).Visible = False
                    Me.DataTabs.TabPages(1).Enabled = True
                    LF_Data.Visible = True
                    Me.DataTabs.SelectedIndex = 1
                    ActivePrint(True)
                End With
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Catch ex As Exception
        End Try
    End Sub


    Private Sub DataTabs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataTabs.SelectedIndexChanged
        ' Tabs 0 and 2 are the plots and tabs 1 and 3 are the reports; each pair brings its own
        ' text box to the front.
        Select Case DataTabs.SelectedIndex
            Case 0, 2
                RichTextBox1.BringToFront()
            Case 1, 3
                RichTextBox2.BringToFront()
        End Select
    End Sub

    ''' <summary>
    ''' Writes the header text boxes to the preferences and saves them. A single engine uses the
    ''' plain fields. On a twin, the left engine uses the _L fields from the left boxes and the
    ''' right engine the _R fields from the R boxes, as chosen by Rit_Engine.
    ''' </summary>
    Private Sub SaveTextFields()
        If Not RawData1.isTwin Then
            Prefs.LF_ACType = tbACType.Text
            Prefs.LF_Engine = tbEngineModel.Text
            Prefs.LF_Gross = tbGrossWt.Text
            Prefs.LF_Name = tbCustName.Text
            Prefs.LF_Phone = tbCustPhone.Text
            Prefs.LF_TailNo = tbTailNo.Text
        Else
            If Not Rit_Engine Then
                Prefs.LF_ACType_L = tbACType.Text
                Prefs.LF_Engine_L = tbEngineModel.Text
                Prefs.LF_Gross_L = tbGrossWt.Text
                Prefs.LF_Name_L = tbCustName.Text
                Prefs.LF_Phone_L = tbCustPhone.Text
                Prefs.LF_TailNo_L = tbTailNo.Text
            Else
                Prefs.LF_ACType_R = tbACTypeR.Text
                Prefs.LF_Engine_R = tbEngineModelR.Text
                Prefs.LF_Gross_R = tbGrossWtR.Text
                Prefs.LF_Name_R = tbCustNameR.Text
                Prefs.LF_Phone_R = tbCustPhoneR.Text
                Prefs.LF_TailNo_R = tbTailNoR.Text
            End If
        End If
        EZP.Save()
    End Sub

    ''' <summary>
    ''' Reloads the header text boxes from the preferences for the current engine, the reverse of
    ''' SaveTextFields. It then resets the font on that engine's sheet, lifting protection only
    ''' while it does so.
    ''' </summary>
    Private Sub InitTextFields()

        If Not RawData1.isTwin Then
            tbACType.Text = Prefs.LF_ACType
            tbEngineModel.Text = Prefs.LF_Engine
            tbGrossWt.Text = Prefs.LF_Gross
            tbCustName.Text = Prefs.LF_Name
            tbCustPhone.Text = Prefs.LF_Phone
            tbTailNo.Text = Prefs.LF_TailNo
        Else
            If Not Rit_Engine Then
                tbACType.Text = Prefs.LF_ACType_L
                tbEngineModel.Text = Prefs.LF_Engine_L
                tbGrossWt.Text = Prefs.LF_Gross_L
                tbCustName.Text = Prefs.LF_Name_L
                tbCustPhone.Text = Prefs.LF_Phone_L
                tbTailNo.Text = Prefs.LF_TailNo_L
            Else
                tbACTypeR.Text = Prefs.LF_ACType_R
                tbEngineModelR.Text = Prefs.LF_Engine_R
                tbGrossWtR.Text = Prefs.LF_Gross_R
                tbCustNameR.Text = Prefs.LF_Name_R
                tbCustPhoneR.Text = Prefs.LF_Phone_R
                tbTailNoR.Text = Prefs.LF_TailNo_R
            End If
        End If
        If Not Rit_Engine Then
            LF_Data.ActiveSheet.Protection.Enabled = False
            LF_Data.ActiveSheet.Rows.Font.Bold = False
            LF_Data.ActiveSheet.Rows.Font.Size = 10
            LF_Data.ActiveSheet.Protection.Enabled = True
        Else
            LF_DataR.ActiveSheet.Protection.Enabled = False
            LF_DataR.ActiveSheet.Rows.Font.Bold = False
            LF_DataR.ActiveSheet.Rows.Font.Size = 10
            LF_DataR.ActiveSheet.Protection.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the report header into the sheet passed in. The 8 label rows are inserted only when
    ''' the matching HasTitle flag is False; after that, calls only rewrite the values in columns C
    ''' and N from the text boxes, so edits made before print or export reach the sheet. Exceptions
    ''' are swallowed, but Finally always protects the sheet again.
    ''' </summary>
    Private Sub PopulateHeader(ByRef LF_sheet As AxOWC.AxSpreadsheet)
        Try
            LF_sheet.ActiveSheet.Protection.Enabled = False

            ' The left or right branch follows the sheet that was passed in, and Rit_Engine is set
            ' to match so the saved preferences follow it too.
            Rit_Engine = LF_sheet Is LF_DataR
            If Not Rit_Engine Then

                If Not HasTitle Then
                    ' InsertRows(8) shifts all existing rows down by eight, leaving rows 1 to 8
                    ' for the title and labels.
                    LF_sheet.ActiveSheet.Range("A1").InsertRows(8)
                    LF_sheet.ActiveSheet.Range("A1").EntireRow.Font.Size = 14
                    LF_sheet.ActiveSheet.Range("E1").Value = "Lean Find Analysis Report"
                    LF_sheet.ActiveSheet.Range("A3").Value = "Owner Name:"
                    LF_sheet.ActiveSheet.Range("A4").Value = "Owner Phone:"
                    LF_sheet.ActiveSheet.Range("A5").Value = "Aircraft Type:"
                    LF_sheet.ActiveSheet.Range("A6").Value = "Engine Model:"
                    LF_sheet.ActiveSheet.Range("A7").Value = "Est. Gross Wt:"
                    LF_sheet.ActiveSheet.Range("K3").Value = "Eng Start Time:"
                    LF_sheet.ActiveSheet.Range("K4").Value = "Pressure Altitude:"
                    LF_sheet.ActiveSheet.Range("K5").Value = "Outside Air Temp:"
                    LF_sheet.ActiveSheet.Range("K6").Value = "EGT Peak Order:"
                    LF_sheet.ActiveSheet.Range("K7").Value = "Fuel Flow Spread:"
                    HasTitle = True
                End If
                LF_sheet.ActiveSheet.Range("C3").Value = tbCustName.Text
                LF_sheet.ActiveSheet.Range("C4").Value = tbCustPhone.Text
                LF_sheet.ActiveSheet.Range("C5").Value = tbACType.Text
                LF_sheet.ActiveSheet.Range("C6").Value = tbEngineModel.Text
                LF_sheet.ActiveSheet.Range("C7").Value = tbGrossWt.Text
                LF_sheet.ActiveSheet.Range("N3").Value = FltTime(0) & " " + FltDate(0)
                LF_sheet.ActiveSheet.Range("N4").Value = tbAltitude.Text
                LF_sheet.ActiveSheet.Range("N5").Value = tbOAT.Text
                LF_sheet.ActiveSheet.Range("N6").Value = tbPeakOrder.Text
                LF_sheet.ActiveSheet.Range("N7").Value = tbSpread.Text

            Else

                If Not HasTitleR Then
                    LF_sheet.ActiveSheet.Range("A1").InsertRows(8)
                    LF_sheet.ActiveSheet.Range("A1").EntireRow.Font.Size = 14
                    LF_sheet.ActiveSheet.Range("E1").Value = "Lean Find Analysis Report"
                    LF_sheet.ActiveSheet.Range("A3").Value = "Owner Name:"
                    LF_sheet.ActiveSheet.Range("A4").Value = "Owner Phone:"
                    LF_sheet.ActiveSheet.Range("A5").Value = "Aircraft Type:"
                    LF_sheet.ActiveSheet.Range("A6").Value = "Engine Model:"
                    LF_sheet.ActiveSheet.Range("A7").Value = "Est. Gross Wt:"
                    LF_sheet.ActiveSheet.Range("K3").Value = "Eng Start Time:"
                    LF_sheet.ActiveSheet.Range("K4").Value = "Pressure Altitude:"
                    LF_sheet.ActiveSheet.Range("K5").Value = "Outside Air Temp:"
                    LF_sheet.ActiveSheet.Range("K6").Value = "EGT Peak Order:"
                    LF_sheet.ActiveSheet.Range("K7").Value = "Fuel Flow Spread:"
                    HasTitleR = True
                End If
                LF_sheet.ActiveSheet.Range("C3").Value = tbCustNameR.Text
                LF_sheet.ActiveSheet.Range("C4").Value = tbCustPhoneR.Text
                LF_sheet.ActiveSheet.Range("C5").Value = tbACTypeR.Text
                LF_sheet.ActiveSheet.Range("C6").Value = tbEngineModelR.Text
                LF_sheet.ActiveSheet.Range("C7").Value = tbGrossWtR.Text
                LF_sheet.ActiveSheet.Range("N3").Value = FltTime(0) & " " + FltDate(0)
                LF_sheet.ActiveSheet.Range("N4").Value = tbAltitudeR.Text
                LF_sheet.ActiveSheet.Range("N5").Value = tbOATR.Text
                LF_sheet.ActiveSheet.Range("N6").Value = tbPeakOrderR.Text
                LF_sheet.ActiveSheet.Range("N7").Value = tbSpreadR.Text

            End If
            ' Saving here means the header values typed for the report are kept for the next
            ' report on the same engine.
            SaveTextFields()
        Catch ex As Exception

        Finally
            LF_sheet.ActiveSheet.Protection.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the left or single header from the text boxes, then triggers the main form's print
    ''' menu item.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PopulateHeader(LF_Data)
        MainForm.menuFilePrint.PerformClick()
    End Sub

    ''' <summary>
    ''' Exports the left or single report sheet to a file chosen by the user. The default name is
    ''' built from FltID(0); for example, 42 gives "Flt42_LF.xls". The dialog starts in
    ''' Prefs.ExportDir, which falls back to DataFolderDir when empty. Cancelling returns before any
    ''' preference is saved, and any exception shows the Excel message.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            Dim FileDlg As New SaveFileDialog
            PopulateHeader(LF_Data)
            FileDlg.DefaultExt = "xls"
            FileDlg.AddExtension = True
            FileDlg.Filter = "Excel files (*.xls)|*.xls"
            FileDlg.FilterIndex = 1
            FileDlg.OverwritePrompt = True
            FileDlg.Title = "Export Data to Excel"
            FileDlg.FileName = "Flt" & FltID(0) & "_LF.xls"
            If Prefs.ExportDir.Length = 0 Then
                Prefs.ExportDir = DataFolderDir
            End If
            FileDlg.InitialDirectory = Prefs.ExportDir

            FileDlg.RestoreDirectory = True
            If FileDlg.ShowDialog(Me) <> DialogResult.OK Then Return
            ' The folder kept for next time is the folder of the chosen path.
            Prefs.ExportDir = System.IO.Path.GetDirectoryName(FileDlg.FileName)
            EZP.Save()

            LF_Data.ActiveSheet.Export(FileDlg.FileName)

            If Not RawData1.isTwin Then
                MessageBox.Show("Flight data exported to '" + FileDlg.FileName + "'", "Export Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Left engine flight data exported to '" + FileDlg.FileName + "'", "Export Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show("Could not export to Excel", "Check Excel installation", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    Private Sub frmLFData_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        RaiseEvent LFGraph_Close()
    End Sub

    ''' <summary>
    ''' In time mode, labels are clock times that start at the first record, and the span is the
    ''' constant times RecInterval(0) times (total_rec - 1); for example, interval 6 and 101 records
    ''' give about 1.157E-05 × 6 × 100 ≈ 0.00694. In seconds mode, the axis runs from 0 to the last
    ''' record's seconds value.
    ''' </summary>
    Private Sub setAxisX(ByVal axiplot As AxiPlotLibrary.AxiPlotX)
        If Not ShowSeconds Then
            axiplot.get_XAxis(0).LabelsFormatStyle = TxiPlotTextFormat.xfDateTime
            axiplot.get_XAxis(0).DateTimeFormat = "hh:mm:ss"
            axiplot.get_XAxis(0).Min = RawData1.getTIME(0)
            axiplot.get_XAxis(0).Span = 1.1574074074074073E-05 * RecInterval(0) * (total_rec - 1)
            axiplot.get_XAxis(0).Title = "TIME"
        Else
            axiplot.get_XAxis(0).LabelsFormatStyle = TxiPlotTextFormat.xfNumber3
            axiplot.get_XAxis(0).Min = 0
            axiplot.get_XAxis(0).Span = RawData1.getTimeS(total_rec - 1)
            axiplot.get_XAxis(0).Title = "SECONDS"
            axiplot.get_XAxis(0).LabelsPrecision = 0
        End If
    End Sub

    ''' <summary>
    ''' Right-engine counterpart of btnCalc_Click. It differs in using channels 42 and 51 for the
    ''' cylinder column pairs, 65 for fuel flow, and 67, 66 and 60 for the trailing columns. It
    ''' writes to LF_DataR and the R text boxes and opens tab 3. The spread shown is the shared
    ''' FF_Spread that FindLoP just computed for this engine.
    ''' </summary>
    Private Sub btnCalcR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcR.Click
        Dim SPWks As DataGridView
        Dim Row As DataGridViewRow
        Dim RowPtr, TimeRow, j As Long
        Dim StartRow, EndRow, CellCount, DataRow As Integer
        Dim rStart, rEnd As Integer

        Rit_Engine = True
        Try
            SPWks = RawData1.dgvCsvsheet

            Try
                If Not FindLoP(SPWks) Then
                    Me.DataTabs.TabPages(3).Enabled = False
                    LF_DataR.Visible = False
                    tbPeakOrderR.Text = ""
                    tbSpreadR.Text = ""
                    Return      'we haven't found a set of peaks
                End If
            Catch ex As Exception   ' we haven't found a set of peaks
                Return
            End Try

            Try
                With SPWks.Rows
                    CellCount = cyls * 2 + 4            'get the number of columns to use, 4 extra use for one plot and two columns
                    StartRow = 42                      'start row in data array
                    EndRow = 51                            'end row in data array
                    DataRow = 1

                    InitTextFields()
                    rStart = SortedPeaks(1).Row - 10
                    rEnd = SortedPeaks(cyls).Row + 10

                    If rStart < ROW2 Then rStart = ROW2
                    If rEnd > .Count - 1 Then rEnd = .Count - 1
                    'Copy time 
                    LF_DataR.ActiveSheet.Protection.Enabled = False
                    LF_DataR.ActiveSheet.UsedRange.Clear()
                    HasTitleR = False
                    LF_DataR.ActiveSheet.Range("a1").ColumnWidth = 55
                    LF_DataR.ActiveSheet.Range("a" & 1).EntireRow.Font.Size = 8
                    LF_DataR.ActiveSheet.Range("a" & 1).EntireRow.Font.Bold = True
                    LF_DataR.ActiveSheet.Range("a" & 1).EntireColumn.Font.Size = 8
                    LF_DataR.ActiveSheet.Range("a" & 1).Select()

                    Me.LF_DataR.ActiveSheet.Range("a" & 2).FreezePanes()
                    Me.LF_DataR.ActiveSheet.Range("a" & 1).Value = "Time"
                    tbTailNoR.Text = AircraftID.Trim("_"c)
                    tbPeakOrderR.Text = REGT_Peak_Order
                    tbSpreadR.Text = FF_Spread.ToString("F1") + " " + FFUnit(0)

                    Try
                        tbOATR.Text = GetValue(rStart, 85).ToString() + " " + OATUnit(0)
                    Catch ex As Exception
                    End Try

                    tbEngStartR.Text = FltDate(0) + " " + FltTime(0)
                    lblEDMTypeR.Text = "TELVERIA EDM-" + ModelNum

                    TimeRow = 2
                    For RowPtr = rStart To rEnd
                        Row = .Item(RowPtr)
                        LF_DataR.ActiveSheet.Range("a" & TimeRow).Value = Row.Cells(1).Value
                        TimeRow += 1
                    Next

                    DataRow = 2

                    CopyData(DataRow, rStart, rEnd, 65)

                    For j = 1 To cyls       'get EGT and RPM data from each cylinder
                        Try
                            CopyData(DataRow, rStart, rEnd, StartRow)
                            StartRow += 1
                        Catch ex As Exception
                        End Try
                        Try
                            CopyData(DataRow, rStart, rEnd, EndRow)
                            EndRow += 1
                        Catch ex As Exception
                        End Try
                    Next
                    Try
                        CopyData(DataRow, rStart, rEnd, 67)
                        CopyData(DataRow, rStart, rEnd, 66)
                        CopyData(DataRow, rStart, rEnd, 60)
                    Catch ex As Exception
                    End Try
                    'justify the column width
                    LF_DataR.ActiveSheet.Range("b1:" & Chr(97 + DataRow - 1) & "1").ColumnWidth = 40
                    LF_DataR.ActiveSheet.Protection.Enabled = True
                    PopulateHeader(LF_DataR)
                    Me.DataTabs.TabPages(3).Visible = False
                    Me.DataTabs.TabPages(3).Enabled = True
                    LF_DataR.Visible = True
                    Me.DataTabs.SelectedIndex = 3
                    ActivePrint(True)
                End With
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the right-engine header from the R text boxes before printing.
    ''' </summary>
    Private Sub btnPrintR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintR.Click
        PopulateHeader(LF_DataR)
        MainForm.menuFilePrint.PerformClick()
    End Sub

    ''' <summary>
    ''' Same export flow as btnExport_Click but for LF_DataR. It uses the same default file name, so
    ''' the user picks a different name to keep both engines.
    ''' </summary>
    Private Sub btnExportR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportR.Click
        Try
            Dim FileDlg As New SaveFileDialog
            PopulateHeader(LF_DataR)
            FileDlg.DefaultExt = "xls"
            FileDlg.AddExtension = True
            FileDlg.Filter = "Excel files (*.xls)|*.xls"
            FileDlg.FilterIndex = 1
            FileDlg.OverwritePrompt = True
            FileDlg.Title = "Export Data to Excel"
            FileDlg.FileName = "Flt" & FltID(0) & "_LF.xls"

            If Prefs.ExportDir.Length = 0 Then
                Prefs.ExportDir = DataFolderDir
            End If
            FileDlg.InitialDirectory = Prefs.ExportDir
            FileDlg.RestoreDirectory = True
            If FileDlg.ShowDialog(Me) <> DialogResult.OK Then Return
            Prefs.ExportDir = System.IO.Path.GetDirectoryName(FileDlg.FileName)
            EZP.Save()

            LF_DataR.ActiveSheet.Export(FileDlg.FileName)
            MessageBox.Show("Right engine flight data exported to '" + FileDlg.FileName + "'", "Export Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Could not export to Excel", "Check Excel installation", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub AxiPlotX1_OnPopupMenuChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnPopupMenuChannelEvent) Handles AxiPlotX1.OnPopupMenuChannel, AxiPlotXR.OnPopupMenuChannel
        highlightChannel(sender, e.index)
    End Sub

    Private Sub AxiPlotX1_OnClickChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickChannelEvent) Handles AxiPlotX1.OnClickChannel, AxiPlotXR.OnClickChannel
        highlightChannel(sender, e.index)
    End Sub

    ''' <summary>
    ''' Clicking the channel highlighted last toggles its line width between 1 and 2. Clicking
    ''' another channel sets the previous one back to 1 and the new one to 2. Errors on the old
    ''' index are ignored, which covers an index that does not exist on the clicked plot.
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
End Class
End Namespace
