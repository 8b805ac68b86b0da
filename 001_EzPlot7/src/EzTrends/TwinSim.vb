' Replays recorded data for two engines side by side, one record at a time. Each cylinder's
' readings are drawn as a column of LED segments, and four text labels show the numbers for the
' parameter currently selected. A timer or the step buttons choose a record index, and displayAll
' passes it to DisplayLed, which turns each reading into segment counts through setLedValue, and
' to DisplayMessage, which fills the labels for the step held in step_idx. lblMode.Text is shared
' mode state: in "P" the segments follow fixed EGT and CHT ranges. In "NRM" they show deviation
' from baselines that setNrmMode takes from the record last displayed, so NRM entered before any
' record is shown uses record 0.
Namespace EzTrends
Public Class TwinSim
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The ordinal values match step_idx: 0 to 5 are cylinders E1 to E6, 6 is T1 and 7 to 14 are
    ''' the other parameters. The step buttons compare step_idx with these members, while
    ''' DisplayMessage and VisibleDots switch on the plain numbers.
    ''' </summary>
    Private Enum STEP_DSP
        E1
        E2
        E3
        E4
        E5
        E6
        T1
        OILT
        CLD
        BAT
        DIF
        CDT
        RPM
        MAP
        USD
    End Enum
    Dim actionArr As ArrayList
    Dim modeArr As ArrayList
    Dim LdotArr As ArrayList
    Dim RdotArr As ArrayList

    ''' <summary>
    ''' Current display step, 0 to 14 as in STEP_DSP. It chooses the label text in DisplayMessage
    ''' and the dot pair in VisibleDots. Only the step buttons and Stop change it; timer ticks leave
    ''' it alone.
    ''' </summary>
    Dim step_idx As Integer
    ''' <summary>
    ''' Next record to show. Tick and the step buttons keep it within 0 to total_rec - 1 by wrapping
    ''' at both ends.
    ''' </summary>
    Public rec_idx As Long = 0
    ' The record last shown by displayAll, which NRM takes its baselines from.
    Private disp_idx As Long = 0
    Public total_rec As Long
    ''' <summary>
    ''' Reading units per segment in P mode, set on load.
    ''' </summary>
    Dim egt_step As Integer
    Dim cht_step As Integer
    Dim cyl_num As Integer
    ''' <summary>
    ''' NRM baselines for the left and right columns, indexes 0 to 6 matching LEDs 1 to 7. VB bounds
    ''' give seven elements. setNrmMode fills them and setLedValue reads them.
    ''' </summary>
    Dim LEGT_NRM(6) As Integer
    Dim REGT_NRM(6) As Integer

    ''' <summary>
    ''' P-mode scale ends: a reading at the MIN value maps to segment 1. Readings well above the MAX
    ''' go past segment 19 and are capped for EGT or ignored for CHT.
    ''' </summary>
    Private Const EGT_MAX As Integer = 1650
    Private Const EGT_MIN As Integer = 800
    Private Const CHT_MAX As Integer = 650
    Private Const CHT_MIN As Integer = 250
    ''' <summary>
    ''' Segment count per LED column; segment indexes run from 0 to BAR_NUM - 1.
    ''' </summary>
    Private Const BAR_NUM = 19

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub TwinSim_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The cylinder count decides whether columns 5 and 6 are shown and drawn; any value other
        ' than 6 hides them.
        cyl_num = RawData1.Cyl_Num
        total_rec = RawData1.GetTotalRec
        rec_idx = 0

        'draw button groups on array list
        actionArr = New ArrayList
        actionArr.Add(btnRun)
        actionArr.Add(btnStop)
        actionArr.Add(btnForward)
        actionArr.Add(btnBackward)

        modeArr = New ArrayList
        modeArr.Add(btnP)
        modeArr.Add(btnNRM)

        lblMode.Text = "P"



        'turn on TWIN LED Only
        LLed1.Visible = True
        RLed1.Visible = True
        LLed2.Visible = True
        RLed2.Visible = True
        LLed3.Visible = True
        RLed3.Visible = True
        LLed4.Visible = True
        RLed4.Visible = True

        If cyl_num = 6 Then
            LLed5.Visible = True
            RLed5.Visible = True
            LLed6.Visible = True
            RLed6.Visible = True
        Else
            LLed5.Visible = False
            RLed5.Visible = False
            LLed6.Visible = False
            RLed6.Visible = False
        End If

        ' Both seventh columns follow trace 18's flag here.
        If OptionCfg.T_TraceCfg(18).enabled Then
            LLed7.Visible = True
            RLed7.Visible = True
        Else
            LLed7.Visible = False
            RLed7.Visible = False
        End If

        Dim obj As Object
        ' Hides every dot, then shows the first pair, matching step_idx 0.
        For Each obj In plLDot.Controls
            obj.visible = False
        Next
        For Each obj In plRdot.Controls
            obj.visible = False
        Next

        Ldot1.Visible = True
        Rdot1.Visible = True

        step_idx = 0    'STEP_DSP.E1
        ' With 47 per segment, EGT 800 maps to 0/47 + 1 = 1 and 1650 maps to 850/47 + 1 ≈ 19.09,
        ' which rounds to 19. With 22 per segment, CHT 250 to 650 maps to 1 through 400/22 + 1 ≈
        ' 19.18, also 19, so both ranges span the BAR_NUM segments.
        egt_step = 47
        cht_step = 22

        HScrollBar1.Minimum = 0
        HScrollBar1.Maximum = 200
        ' A start value of 150 gives a 500 ms interval through setTimerInterval, shown as 2.0 per
        ' second.
        HScrollBar1.Value = 150
        Call setTimerInterval(HScrollBar1.Value)

        ' The styles must be set before anything is drawn, because the drawing routines only
        ' switch style IDs.
        Call SetLEDStyles(LLed1)
        Call SetLEDStyles(LLed2)
        Call SetLEDStyles(LLed3)
        Call SetLEDStyles(LLed4)
        Call SetLEDStyles(LLed5)
        Call SetLEDStyles(LLed6)
        Call SetLEDStyles(LLed7)
        Call SetLEDStyles(RLed1)
        Call SetLEDStyles(RLed2)
        Call SetLEDStyles(RLed3)
        Call SetLEDStyles(RLed4)
        Call SetLEDStyles(RLed5)
        Call SetLEDStyles(RLed6)
        Call SetLEDStyles(RLed7)

        ' Playback waits for Run, and no record appears until a tick or a step button calls
        ' displayAll.
        Timer1.Enabled = False
    End Sub


    Private Sub HScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        Call setTimerInterval(HScrollBar1.Value)
    End Sub

    ''' <summary>
    ''' Maps the slider linearly onto the timer: each slider unit takes 10 ms off a 2000 ms base, so
    ''' 0 gives 2000 ms and 100 gives 1000 ms. The label shows ticks per second, and the "#.0"
    ''' format drops a leading zero, so 2000 ms shows as ".5".
    ''' </summary>
    Private Sub setTimerInterval(ByVal s_value As Double)
        Timer1.Interval = 2000 - 10 * s_value
        lblSpeed.Text = Format(1000 / Timer1.Interval, "#.0")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Wraps after displaying, so playback restarts at record 0 once the last record has been
        ' shown and rec_idx, which the cursors read, never points past the last record.
        Call displayAll(rec_idx)
        rec_idx += 1
        If rec_idx > (total_rec - 1) Then
            rec_idx = 0
        End If
    End Sub

    ''' <summary>
    ''' Single entry point for showing a record, used by the timer and the step buttons, and Public
    ''' for other callers. disp_idx is stored first so that a later switch to NRM takes its
    ''' baselines from exactly this record. LEDs and labels are updated before the graph cursor and
    ''' data row, all from the same index, and nothing here checks that index against the channel
    ''' data.
    ''' </summary>
    Public Sub displayAll(ByVal data_idx As Long)
        disp_idx = data_idx
        Call DisplayLed(data_idx)
        Call DisplayMessage(data_idx)
        ChangeGraphCursorPosition(data_idx)
        HighlightDataRow(data_idx)
    End Sub

    ''' <summary>
    ''' Works in two passes: the first sets the header labels from step_idx, and the second fills
    ''' the four value labels for the same step. Right-side channel indexes are the left ones plus
    ''' 42, except in case 9, and each T_TraceCfg flag is checked at the same index as the channel
    ''' it gates. Cases 0 to 5 read their channels with no flag check.
    ''' </summary>
    Private Sub DisplayMessage(ByVal data_idx As Long)
        ' Display EGT and CHT at Normal Mode
        If (step_idx >= 0 And step_idx <= 5) Then
            lblEGT.Text = "EGT"
            lblCHT.Text = "CHT"

        ElseIf step_idx = 6 Then
            ' Step 6 gets headers only if trace 23 or 65 is enabled; otherwise both headers are
            ' blank while the values are still filled below.
            If (OptionCfg.T_TraceCfg(23).enabled Or OptionCfg.T_TraceCfg(65).enabled) Then
                lblEGT.Text = "TIT"
                lblCHT.Text = "FF"
            Else
                lblEGT.Text = ""
                lblCHT.Text = ""
            End If

        Else
            lblEGT.Text = ""
            lblCHT.Text = ""
        End If
        Select Case step_idx
            'EGT-1
            Case 0
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(0).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(9).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(42).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(51).DataY(data_idx)
                'EGT-2
            Case 1
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(1).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(10).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(43).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(52).DataY(data_idx)
                'EGT-3
            Case 2
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(2).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(11).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(44).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(53).DataY(data_idx)
                'EGT-4
            Case 3
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(3).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(12).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(45).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(54).DataY(data_idx)
                'EGT-5
            Case 4
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(4).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(13).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(46).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(55).DataY(data_idx)
                'EGT-6
            Case 5
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(5).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(14).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(47).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(56).DataY(data_idx)
                'T.I.T (TIT)
            Case 6
                ' The first value of each side comes from channel 18 or 60 with no flag check.
                ' When the second channel's flag is off, its label shows the text TIT instead of a
                ' number.
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(18).DataY(data_idx)
                If (OptionCfg.T_TraceCfg(23).enabled) Then
                    LCHT.Text = OptionGraph1.AxiPlotX1.Channel(23).DataY(data_idx)
                Else
                    LCHT.Text = "TIT"
                End If
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(60).DataY(data_idx)
                If (OptionCfg.T_TraceCfg(65).enabled) Then
                    RCHT.Text = OptionGraph1.AxiPlotX1.Channel(65).DataY(data_idx)
                Else
                    RCHT.Text = "TIT"
                End If
                'OILT
            Case 7
                ' Cases 7 to 14 follow one pattern: each side's value is filled only if its trace
                ' is enabled and is blank otherwise, and the CHT label carries the step's short
                ' name.
                If (OptionCfg.T_TraceCfg(21).enabled) Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(21).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If

                LCHT.Text = "OIL"
                If (OptionCfg.T_TraceCfg(63).enabled) Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(63).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "OIL"
                'CLD
            Case 8
                If (OptionCfg.T_TraceCfg(20).enabled) Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(20).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "CLD"
                If (OptionCfg.T_TraceCfg(62).enabled) Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(62).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "CLD"
                ' BAT
            Case 9
                ' Case 9 breaks the plus-42 pairing: the two sides read traces 85 and 84, and the
                ' name labels differ, OAT on the left and BAT on the right.
                If (OptionCfg.T_TraceCfg(85).enabled) Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(85).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "OAT"
                If (OptionCfg.T_TraceCfg(84).enabled) Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(84).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "BAT"
                'DIF
            Case 10
                If (OptionCfg.T_TraceCfg(26).enabled) Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(26).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "DIF"
                If (OptionCfg.T_TraceCfg(68).enabled) Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(68).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "DIF"
                'CDT
            Case 11
                If (OptionCfg.T_TraceCfg(22).enabled) Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(22).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "CDT"
                If (OptionCfg.T_TraceCfg(64).enabled) Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(64).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "CDT"
                ' RPM
            Case 12
                If (OptionCfg.T_TraceCfg(25).enabled) Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(25).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "RPM"
                If (OptionCfg.T_TraceCfg(67).enabled) Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(67).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "RPM"
                ' MAP
            Case 13
                If (OptionCfg.T_TraceCfg(24).enabled) Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(24).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "MAP"
                If (OptionCfg.T_TraceCfg(66).enabled) Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(66).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "MAP"
                'USD
            Case 14
                If (OptionCfg.T_TraceCfg(27).enabled) Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(27).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "USD"
                If (OptionCfg.T_TraceCfg(69).enabled) Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(69).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "USD"
        End Select
    End Sub

    ''' <summary>
    ''' Draws every visible column from one record. Each call pairs an EGT channel with the CHT
    ''' channel 9 higher, using 0 to 5 for the left side and 42 to 47 for the right. Columns 5 and 6
    ''' are redrawn only for six cylinders; otherwise they keep their last state while hidden.
    ''' </summary>
    Private Sub DisplayLed(ByVal data_idx As Long)
        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(0).DataY(data_idx), _
        OptionGraph1.AxiPlotX1.Channel(9).DataY(data_idx), LLed1)
        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(42).DataY(data_idx), _
        OptionGraph1.AxiPlotX1.Channel(51).DataY(data_idx), RLed1)

        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(1).DataY(data_idx), _
        OptionGraph1.AxiPlotX1.Channel(10).DataY(data_idx), LLed2)
        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(43).DataY(data_idx), _
        OptionGraph1.AxiPlotX1.Channel(52).DataY(data_idx), RLed2)

        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(2).DataY(data_idx), _
        OptionGraph1.AxiPlotX1.Channel(11).DataY(data_idx), LLed3)
        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(44).DataY(data_idx), _
        OptionGraph1.AxiPlotX1.Channel(53).DataY(data_idx), RLed3)

        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(3).DataY(data_idx), _
        OptionGraph1.AxiPlotX1.Channel(12).DataY(data_idx), LLed4)
        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(45).DataY(data_idx), _
        OptionGraph1.AxiPlotX1.Channel(54).DataY(data_idx), RLed4)

        'Normal Mode has 6 Cylinder
        If cyl_num = 6 Then
            Call setLedValue(OptionGraph1.AxiPlotX1.Channel(4).DataY(data_idx), _
            OptionGraph1.AxiPlotX1.Channel(13).DataY(data_idx), LLed5)
            Call setLedValue(OptionGraph1.AxiPlotX1.Channel(46).DataY(data_idx), _
            OptionGraph1.AxiPlotX1.Channel(55).DataY(data_idx), RLed5)

            Call setLedValue(OptionGraph1.AxiPlotX1.Channel(5).DataY(data_idx), _
            OptionGraph1.AxiPlotX1.Channel(14).DataY(data_idx), LLed6)
            Call setLedValue(OptionGraph1.AxiPlotX1.Channel(47).DataY(data_idx), _
            OptionGraph1.AxiPlotX1.Channel(56).DataY(data_idx), RLed6)
        End If
        'Turbo unit
        'EGT T1 Graph is on LLed
        If OptionCfg.T_TraceCfg(18).enabled Then
            ' Column 7 has no CHT channel, so 0 is passed and setLedValue gives it no CHT segment.
            Call setLedValue(OptionGraph1.AxiPlotX1.Channel(18).DataY(data_idx), 0, LLed7)
        End If
        'EGT T1 with MULTI option is on RLed
        If OptionCfg.T_TraceCfg(60).enabled Then
            Call setLedValue(OptionGraph1.AxiPlotX1.Channel(60).DataY(data_idx), 0, RLed7)
        End If
    End Sub

    ''' <summary>
    ''' Turns one EGT/CHT pair into segment counts and redraws the given column. The CHT count
    ''' always uses the P-mode scale, and the EGT count depends on lblMode.Text. A zero or negative
    ''' reading means no segment. P-mode example: EGT 1500 gives 700/47 + 1 ≈ 15.89, rounded to 16
    ''' segments, and CHT 400 gives 150/22 + 1 ≈ 7.82, rounded to 8. Mode text other than P or NRM
    ''' leaves egt_bar_num at 0.
    ''' </summary>
    Private Sub setLedValue(ByVal egt_val As Double, ByVal cht_val As Double, _
        ByRef ctl As GALDALOR.Instruments.LED.LED)
        Dim bar_num, bar_val As Integer
        Dim bar_base As Integer = 10
        bar_num = 10

        Dim cht_bar_num As Integer
        If cht_val > 0 Then
            ' Convert.ToInt32 rounds to the nearest integer, with halves going to even, instead of
            ' truncating. Counts above 19 are not capped here; turnOnCHTLed just draws nothing for
            ' them.
            cht_bar_num = Convert.ToInt32(((cht_val - CHT_MIN) / cht_step) + 1)
        Else
            cht_bar_num = 0
        End If

        Dim egt_bar_num As Integer
        ' The mode is read from the label text, so these strings must match exactly what
        ' ModeButtonsClickEvent writes.
        If lblMode.Text = "P" Then
            If egt_val > 0 Then
                egt_bar_num = Convert.ToInt32(((egt_val - EGT_MIN) / egt_step) + 1)
                ' Qualified, because the local bar_num hides the constant in this Sub.
                If egt_bar_num > TwinSim.BAR_NUM Then
                    egt_bar_num = TwinSim.BAR_NUM
                End If
            Else
                egt_bar_num = 0
            End If
        ElseIf lblMode.Text = "NRM" Then
            'EGT_val - EGT_NORMAL , the result should be < egt_step
            If ctl Is LLed1 Then
                bar_val = Convert.ToInt32(egt_val - LEGT_NRM(0)) / bar_num
            ElseIf ctl Is LLed2 Then
                bar_val = Convert.ToInt32(egt_val - LEGT_NRM(1)) / bar_num
            ElseIf ctl Is LLed3 Then
                bar_val = Convert.ToInt32(egt_val - LEGT_NRM(2)) / bar_num
            ElseIf ctl Is LLed4 Then
                bar_val = Convert.ToInt32(egt_val - LEGT_NRM(3)) / bar_num
            ElseIf ctl Is LLed5 Then
                bar_val = Convert.ToInt32(egt_val - LEGT_NRM(4)) / bar_num
            ElseIf ctl Is LLed6 Then
                bar_val = Convert.ToInt32(egt_val - LEGT_NRM(5)) / bar_num
            ElseIf ctl Is LLed7 Then
                bar_val = Convert.ToInt32(egt_val - LEGT_NRM(6)) / bar_num
            ElseIf ctl Is RLed1 Then
                bar_val = Convert.ToInt32(egt_val - REGT_NRM(0)) / bar_num
            ElseIf ctl Is RLed2 Then
                bar_val = Convert.ToInt32(egt_val - REGT_NRM(1)) / bar_num
            ElseIf ctl Is RLed3 Then
                bar_val = Convert.ToInt32(egt_val - REGT_NRM(2)) / bar_num
            ElseIf ctl Is RLed4 Then
                bar_val = Convert.ToInt32(egt_val - REGT_NRM(3)) / bar_num
            ElseIf ctl Is RLed5 Then
                bar_val = Convert.ToInt32(egt_val - REGT_NRM(4)) / bar_num
            ElseIf ctl Is RLed6 Then
                bar_val = Convert.ToInt32(egt_val - REGT_NRM(5)) / bar_num
            ElseIf ctl Is RLed7 Then
                bar_val = Convert.ToInt32(egt_val - REGT_NRM(6)) / bar_num
            End If

            egt_bar_num = bar_val + bar_base
            If egt_bar_num > BAR_NUM Then
                egt_bar_num = BAR_NUM
            End If
        End If

        ' The order matters: the column is cleared, EGT segments are lit from the bottom, and the
        ' CHT mark is applied last so it can override one of them.
        Call turnOffLed(ctl)
        Call turnOnEGTLed(ctl, egt_bar_num)
        Call turnOnCHTLed(ctl, cht_bar_num, egt_bar_num)
    End Sub

    ''' <summary>
    ''' Sets every segment to Style1, the style the drawing routines use as unlit.
    ''' </summary>
    Private Sub turnOffLed(ByRef ctl As GALDALOR.Instruments.LED.LED)
        Dim i As Integer

        For i = 0 To BAR_NUM - 1
            ctl.LEDs(i).StyleID = "Style1"
        Next
    End Sub

    ''' <summary>
    ''' Lights segments 0 to x_egt - 1 with Style2. Counts outside 1 to 19 light nothing, which
    ''' covers zero and negative NRM results.
    ''' </summary>
    Private Sub turnOnEGTLed(ByRef ctl As GALDALOR.Instruments.LED.LED, ByVal x_egt As Integer)
        Dim i As Integer
        If x_egt >= 1 And x_egt <= BAR_NUM Then
            For i = 0 To x_egt - 1
                ctl.LEDs(i).StyleID = "Style2"
            Next
        End If
    End Sub

    ''' <summary>
    ''' Marks CHT as the single segment at index x_cht - 1. If that lies below the top of the EGT
    ''' column, the segment is switched back to Style1, leaving a gap inside the lit bar; otherwise
    ''' it is lit at or above the column top. Example: EGT 16 with CHT 8 darkens index 7, while EGT
    ''' 5 with CHT 8 lights index 7 above the column.
    ''' </summary>
    Private Sub turnOnCHTLed(ByRef ctl As GALDALOR.Instruments.LED.LED, _
        ByVal x_cht As Integer, ByVal x_egt As Integer)

        If x_cht >= 1 And x_cht <= BAR_NUM Then
            If x_cht < x_egt Then
                ctl.LEDs(x_cht - 1).StyleID = "Style1"
            Else
                ctl.LEDs(x_cht - 1).StyleID = "Style2"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the display to an empty state after Stop, which has already set step_idx to 0, so
    ''' VisibleDots shows the first dot pair. Zero readings clear each column in P mode; in NRM the
    ''' EGT count is still computed against the stored baselines.
    ''' </summary>
    Private Sub resetSimulator()
        'turn off all dot first
        Call VisibleDots()

        Call setLedValue(0, 0, LLed1)
        Call setLedValue(0, 0, LLed2)
        Call setLedValue(0, 0, LLed3)
        Call setLedValue(0, 0, LLed4)
        Call setLedValue(0, 0, LLed5)
        Call setLedValue(0, 0, LLed6)
        Call setLedValue(0, 0, LLed7)
        Call setLedValue(0, 0, RLed1)

        Call setLedValue(0, 0, RLed2)
        Call setLedValue(0, 0, RLed3)
        Call setLedValue(0, 0, RLed4)
        Call setLedValue(0, 0, RLed5)
        Call setLedValue(0, 0, RLed6)
        Call setLedValue(0, 0, RLed7)

        LEGT.Text = ""
        LCHT.Text = ""
        REGT.Text = ""
        RCHT.Text = ""
        lblEGT.Text = ""
        lblCHT.Text = ""

        'update Marker1 to Beginning of the record
        MainForm.initCursorPosition(0)
    End Sub

    ''' <summary>
    ''' Hides all dots on both panels and then shows the pair for step_idx. Steps 7 and above show
    ''' no dot.
    ''' </summary>
    Private Sub VisibleDots()
        Dim obj As Object
        For Each obj In plLDot.Controls
            obj.visible = False
        Next
        For Each obj In plRdot.Controls
            obj.visible = False
        Next
        Select Case step_idx
            Case 0
                Ldot1.Visible = True
                Rdot1.Visible = True
            Case 1
                LDot2.Visible = True
                Rdot2.Visible = True

            Case 2
                Ldot3.Visible = True
                Rdot3.Visible = True

            Case 3
                Ldot4.Visible = True
                Rdot4.Visible = True

            Case 4
                Ldot5.Visible = True
                Rdot5.Visible = True

            Case 5
                Ldot6.Visible = True
                Rdot6.Visible = True

            Case 6
                Ldot7.Visible = True
                Rdot7.Visible = True

            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Choosing P changes only the label; the columns use the P scale from the next displayAll on.
    ''' The final branch runs only if some other control is attached to this handler.
    ''' </summary>
    Private Sub ModeButtonsClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnP.Click, btnNRM.Click

        If sender Is btnP Then
            lblMode.Text = "P"
        ElseIf sender Is btnNRM Then
            lblMode.Text = "NRM"
            ' Baselines are taken again on every NRM click, even when already in NRM.
            Call setNrmMode()
        Else
            lblMode.Text = "I"
        End If

    End Sub

    ''' <summary>
    ''' Captures baselines for all seven column pairs from record disp_idx and redraws each affected
    ''' column at 10 segments, the zero-deviation level that setLedValue uses as bar_base. Columns 5
    ''' to 7 are captured only when their trace is enabled; a disabled one keeps its earlier
    ''' baseline, which is 0 if never set. Readings are converted to Integer when stored, so
    ''' fractions are rounded.
    ''' </summary>
    Private Sub setNrmMode()
        Dim i, j As Integer
        j = 7
        For i = 0 To j - 1
            Select Case i
                Case 0
                    ' Reads disp_idx, the record on screen, whether a tick or a step button showed it.
                    LEGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(0).DataY(disp_idx)
                    REGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(42).DataY(disp_idx)
                    Call turnOffLed(LLed1)
                    Call turnOffLed(RLed1)
                    Call turnOnEGTLed(LLed1, 10)
                    Call turnOnEGTLed(RLed1, 10)
                Case 1
                    LEGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(1).DataY(disp_idx)
                    REGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(43).DataY(disp_idx)
                    Call turnOffLed(LLed2)
                    Call turnOffLed(RLed2)
                    Call turnOnEGTLed(LLed2, 10)
                    Call turnOnEGTLed(RLed2, 10)
                Case 2
                    LEGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(2).DataY(disp_idx)
                    REGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(44).DataY(disp_idx)
                    Call turnOffLed(LLed3)
                    Call turnOffLed(RLed3)
                    Call turnOnEGTLed(LLed3, 10)
                    Call turnOnEGTLed(RLed3, 10)
                Case 3
                    LEGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(3).DataY(disp_idx)
                    REGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(45).DataY(disp_idx)
                    Call turnOffLed(LLed4)
                    Call turnOffLed(RLed4)
                    Call turnOnEGTLed(LLed4, 10)
                    Call turnOnEGTLed(RLed4, 10)
                Case 4
                    If OptionCfg.T_TraceCfg(4).enabled Then
                        LEGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(4).DataY(disp_idx)
                        Call turnOffLed(LLed5)
                        Call turnOnEGTLed(LLed5, 10)
                    End If
                    If OptionCfg.T_TraceCfg(46).enabled Then
                        REGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(46).DataY(disp_idx)
                        Call turnOffLed(RLed5)
                        Call turnOnEGTLed(RLed5, 10)
                    End If
                Case 5
                    If OptionCfg.T_TraceCfg(5).enabled Then
                        LEGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(5).DataY(disp_idx)
                        Call turnOffLed(LLed6)
                        Call turnOnEGTLed(LLed6, 10)
                    End If
                    If OptionCfg.T_TraceCfg(47).enabled Then
                        REGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(47).DataY(disp_idx)
                        Call turnOffLed(RLed6)
                        Call turnOnEGTLed(RLed6, 10)
                    End If
                Case 6
                    If OptionCfg.T_TraceCfg(18).enabled Then
                        LEGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(18).DataY(disp_idx)
                        Call turnOffLed(LLed7)
                        Call turnOnEGTLed(LLed7, 10)
                    End If
                    If OptionCfg.T_TraceCfg(60).enabled Then
                        REGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(60).DataY(disp_idx)
                        Call turnOffLed(RLed7)
                        Call turnOnEGTLed(RLed7, 10)
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Keeps the height between 280 and 312 and moves the speed, action and mode groups up by the
    ''' amount the form is shorter than 312. Example: a height of 300 gives a difference of 12, so
    ''' gpSpeed moves to 200 and the other two to 232. A height below 280 is first raised to 280,
    ''' which puts them at 180 and 212.
    ''' </summary>
    Private Sub TwinSim_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Me.Width = CHT_MIN
        If Me.Height > 312 Then
            Me.Height = 312
            gpSpeed.Top = 212
            gpAction.Top = 244
            gpMode.Top = 244
        ElseIf Me.Height < 280 Then
            Me.Height = 280
            Dim dif_height As Integer
            dif_height = 312 - Me.Height
            gpSpeed.Top = 212 - dif_height
            gpAction.Top = 244 - dif_height
            gpMode.Top = 244 - dif_height
        Else
            Dim dif_height As Integer
            dif_height = 312 - Me.Height
            gpSpeed.Top = 212 - dif_height
            gpAction.Top = 244 - dif_height
            gpMode.Top = 244 - dif_height
        End If

    End Sub

    ''' <summary>
    ''' btnRun acts as a toggle, and sender is used late-bound for Checked and Text. Pausing only
    ''' stops the timer and keeps rec_idx, so Run resumes from the next record.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnRun.Click
        If sender.checked = True Then
            Timer1.Enabled = True
            sender.Text = "Pause"
        Else

            Timer1.Enabled = False
            sender.Text = "Run"
        End If


    End Sub

    ''' <summary>
    ''' Returns playback to record 0 and the display to step 0. disp_idx is zeroed too, so a later
    ''' switch to NRM takes its baselines from record 0.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnStop.Click

        Timer1.Enabled = False
        btnRun.Checked = False
        btnRun.Text = "Run"
        rec_idx = 0
        disp_idx = 0
        step_idx = 0
        resetSimulator()
    End Sub

    ''' <summary>
    ''' Moves the display step back one and also shows the previous record. Steps 0 to 3 are always
    ''' accepted, and going below 0 wraps to USD. Otherwise the loop walks down from the new step,
    ''' with mimc and step_idx falling together, and stops at the first step whose traces are
    ''' enabled. If no step from 4 to 14 is enabled, step_idx ends at 3. Example: from CLD (8), with
    ''' OILT and T1 disabled and trace 5 enabled, the walk stops at E6 (5).
    ''' </summary>
    Private Sub btnBackward_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnBackward.Click
        Dim mimc As Integer

        step_idx = step_idx - 1
        If step_idx >= 0 And step_idx <= 3 Then
            'do nothing
        Else

            If (step_idx < 0) Then step_idx = 14
            For mimc = step_idx To 4 Step -1
                Select Case mimc
                    Case STEP_DSP.USD
                        If OptionCfg.T_TraceCfg(27).enabled Or OptionCfg.T_TraceCfg(69).enabled Then
                            Exit For
                        End If
                    Case STEP_DSP.MAP
                        If OptionCfg.T_TraceCfg(24).enabled Or OptionCfg.T_TraceCfg(66).enabled Then
                            Exit For
                        End If
                    Case STEP_DSP.RPM
                        If OptionCfg.T_TraceCfg(25).enabled Or OptionCfg.T_TraceCfg(67).enabled Then
                            Exit For
                        End If
                    Case STEP_DSP.CDT
                        If OptionCfg.T_TraceCfg(22).enabled Or OptionCfg.T_TraceCfg(64).enabled Then
                            Exit For
                        End If
                    Case STEP_DSP.DIF
                        If OptionCfg.T_TraceCfg(26).enabled Or OptionCfg.T_TraceCfg(68).enabled Then
                            Exit For
                        End If
                    Case STEP_DSP.BAT
                        If OptionCfg.T_TraceCfg(84).enabled Or _
                        OptionCfg.T_TraceCfg(85).enabled Then
                            Exit For
                        End If
                    Case STEP_DSP.CLD
                        If OptionCfg.T_TraceCfg(20).enabled Or OptionCfg.T_TraceCfg(62).enabled Then
                            Exit For
                        End If
                    Case STEP_DSP.OILT
                        If OptionCfg.T_TraceCfg(21).enabled Or OptionCfg.T_TraceCfg(63).enabled Then
                            Exit For
                        End If
                    Case STEP_DSP.T1
                        If OptionCfg.T_TraceCfg(18).enabled Then
                            Exit For
                        End If
                    Case STEP_DSP.E6
                        If OptionCfg.T_TraceCfg(5).enabled Then
                            Exit For
                        End If
                    Case STEP_DSP.E5
                        If OptionCfg.T_TraceCfg(4).enabled Then
                            Exit For
                        End If
                End Select
                step_idx = step_idx - 1
            Next
        End If
        'VisibleDots
        VisibleDots()

        ' The record moves back one, wrapping from 0 to the last record.
        rec_idx = rec_idx - 1
        If rec_idx < 0 Then
            rec_idx = total_rec - 1
        End If
        Call displayAll(rec_idx)
    End Sub

    ''' <summary>
    ''' Mirrors btnBackward: the step moves up one and the record forward one. A step past USD wraps
    ''' straight to 0, and steps 0 to 3 are taken as they are. From 4 upward, step_idx advances with
    ''' mimc until a step with an enabled trace is found. E5 and E6 are checked only against flags 4
    ''' and 5. If every remaining step is disabled, step_idx ends at 15.
    ''' </summary>
    Private Sub btnForward_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnForward.Click
        Dim mimc As Integer

        step_idx = step_idx + 1
        If step_idx > STEP_DSP.USD Then
            step_idx = 0
            GoTo exit_move
        End If
        If step_idx >= 0 And step_idx <= 3 Then
            'do nothing
            GoTo exit_move
        End If
        For mimc = step_idx To STEP_DSP.USD
            Select Case mimc
                Case STEP_DSP.E5
                    If OptionCfg.T_TraceCfg(4).enabled Then
                        Exit For
                    End If
                Case STEP_DSP.E6
                    If OptionCfg.T_TraceCfg(5).enabled Then
                        Exit For
                    End If
                Case STEP_DSP.T1
                    If OptionCfg.T_TraceCfg(18).enabled Then
                        Exit For
                    End If
                Case STEP_DSP.OILT
                    If OptionCfg.T_TraceCfg(21).enabled Or _
                   OptionCfg.T_TraceCfg(63).enabled Then
                        Exit For
                    End If
                Case STEP_DSP.CLD
                    If OptionCfg.T_TraceCfg(20).enabled Or _
                    OptionCfg.T_TraceCfg(62).enabled Then
                        Exit For
                    End If
                Case STEP_DSP.BAT
                    If OptionCfg.T_TraceCfg(84).enabled Or _
                   OptionCfg.T_TraceCfg(85).enabled Then
                        Exit For
                    End If
                Case STEP_DSP.DIF
                    If OptionCfg.T_TraceCfg(26).enabled Or _
                    OptionCfg.T_TraceCfg(68).enabled Then
                        Exit For
                    End If
                Case STEP_DSP.CDT
                    If OptionCfg.T_TraceCfg(22).enabled Or _
                    OptionCfg.T_TraceCfg(64).enabled Then
                        Exit For
                    End If
                Case STEP_DSP.RPM
                    If OptionCfg.T_TraceCfg(25).enabled Or _
                    OptionCfg.T_TraceCfg(67).enabled Then
                        Exit For
                    End If
                Case STEP_DSP.MAP
                    If OptionCfg.T_TraceCfg(24).enabled Or _
                    OptionCfg.T_TraceCfg(66).enabled Then
                        Exit For
                    End If
                Case STEP_DSP.USD
                    If OptionCfg.T_TraceCfg(27).enabled Or _
                    OptionCfg.T_TraceCfg(69).enabled Then
                        Exit For
                    End If
            End Select
            step_idx = step_idx + 1
        Next
' Both early exits and a finished loop arrive here, and this check wraps the 15 left by a loop
' that found no enabled step.
exit_move:
        If step_idx > STEP_DSP.USD Then
            step_idx = 0
        End If
        'VisibleDots
        VisibleDots()

        ' The record moves forward one, wrapping to 0 after the last.
        rec_idx = rec_idx + 1
        If rec_idx > (total_rec - 1) Then
            rec_idx = 0
        End If
        Call displayAll(rec_idx)
    End Sub
    'sets color of backgound, foreground, and value of half and full
    Private Sub SetLEDStyles(ByVal ctl As GALDALOR.Instruments.LED.LED)
        ' Each style gets the same color whether on or off, so it shows one fixed color: black for
        ' the first, gold for the second.
        ctl.Styles(0).OnColor = Color.Black
        ctl.Styles(0).OffColor = Color.Black
        ctl.Styles(1).OnColor = Color.Gold
        ctl.Styles(1).OffColor = Color.Gold
    End Sub
End Class
End Namespace
