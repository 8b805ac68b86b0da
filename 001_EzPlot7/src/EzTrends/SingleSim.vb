' Plays back recorded engine data one record at a time, on a timer or by manual stepping, and
' shows each record as LED columns, two text readouts, a graph cursor and a highlighted data row.
' Each cylinder column draws one channel as a bar rising from the bottom and a second channel as a
' single marker LED. The bar is scaled either absolutely (P mode) or as steps of 10 around
' baselines captured when NRM is chosen. step_idx picks which reading the text boxes show and
' moves through STEP_DSP, skipping steps whose trace is disabled in OptionCfg. rec_idx is the next
' record to show and disp_idx the last one shown; displayAll redraws everything for one record,
' and Stop resets all three indices before clearing the display.
Option Explicit On 
Namespace EzTrends
Public Class SingleSim
    Inherits System.Windows.Forms.Form
    Private actionArr As ArrayList
    Private modeArr As ArrayList
    ''' <summary>
    ''' Step indicator labels for steps 0 to 6; steps 7 to 16 have no label of their own.
    ''' </summary>
    Private dotArr As ArrayList
    ''' <summary>
    ''' Order of the readings that Forward and Backward cycle through; the value is stored in
    ''' step_idx. Steps 0 to 3 are always reachable, while steps 4 to 16 are reached only when the
    ''' OptionCfg trace for the channel that DisplayMessage reads for that step is enabled.
    ''' </summary>
    Private Enum STEP_DSP
        E1 = 0
        E2
        E3
        E4
        E5
        E6
        T1
        OILT
        CLD
        BAT
        OAT
        DIF
        CDT
        IAT
        RPM
        MAP
        USD
    End Enum
    ''' <summary>
    ''' Current STEP_DSP value, 0 to 16; it picks the text readouts and the visible step dot.
    ''' </summary>
    Private step_idx As Integer
    ''' <summary>
    ''' Kept within 0 to total_rec - 1 by Timer1_Tick and the step buttons, which wrap at both ends.
    ''' </summary>
    Public rec_idx As Long = 0
    ' The record last shown by displayAll, which NRM takes its baselines from.
    Private disp_idx As Long = 0
    Public total_rec As Long
    ''' <summary>
    ''' Source units per LED in P mode, set in SingleSim_Load.
    ''' </summary>
    Private egt_step, cht_step As Integer
    Private cyl_num As Integer
    ''' <summary>
    ''' NRM baselines: slots 0 to 5 belong to Led1 to Led6 and slot 6 to Led7. They are zero until
    ''' setNrmMode captures them.
    ''' </summary>
    Private EGT_NRM(6) As Integer
    ''' <summary>
    ''' With EGT_MIN 800 and egt_step 47, a reading of EGT_MAX 1650 maps to round(850 / 47 + 1) =
    ''' round(19.09) = 19, the top LED. Likewise CHT_MAX 650 maps to round(400 / 22 + 1) = 19.
    ''' </summary>
    Private Const EGT_MAX As Integer = 1650
    Private Const EGT_MIN As Integer = 800
    Private Const CHT_MAX As Integer = 650
    Private Const CHT_MIN As Integer = 250
    ''' <summary>
    ''' LEDs per column, indexed 0 to 18.
    ''' </summary>
    Private Const BAR_NUM As Integer = 19

    ''' <summary>
    ''' Sets up from the loaded data: the cylinder count decides whether columns 5 and 6 show, and
    ''' trace 18 decides whether Led7 shows. Playback starts paused at record 0, step 0, in P mode.
    ''' </summary>
    Private Sub SingleSim_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cyl_num = RawData1.Cyl_Num
        total_rec = RawData1.GetTotalRec

        rec_idx = 0

        actionArr = New ArrayList
        actionArr.Add(btnRun)
        actionArr.Add(btnStop)
        actionArr.Add(btnForward)
        actionArr.Add(btnBackward)

        modeArr = New ArrayList
        modeArr.Add(btnP)
        modeArr.Add(btnNRM)
        lblMode.Text = "P"

        Led1.Visible = True
        Led2.Visible = True
        Led3.Visible = True
        Led4.Visible = True
        If cyl_num = 6 Then
            Led5.Visible = True
            Led6.Visible = True
        Else
            Led5.Visible = False
            Led6.Visible = False
        End If
        If OptionCfg.S_TraceCfg(18).enabled Then
            Led7.Visible = True
        Else
            Led7.Visible = False
        End If

        dotArr = New ArrayList
        dotArr.Add(Label1)
        dotArr.Add(Label2)
        dotArr.Add(Label3)
        dotArr.Add(Label4)
        dotArr.Add(Label5)
        dotArr.Add(Label6)
        dotArr.Add(Label7)

        ' Hide every step dot, then show only the one for step 0.
        Dim item As Object
        For Each item In dotArr
            item.visible = False
        Next
        Label1.Visible = True

        step_idx = 0

        egt_step = 47
        cht_step = 22
        HScrollBar1.Minimum = 0
        HScrollBar1.Maximum = 200
        HScrollBar1.Value = 150

        ' A scroll value of 150 gives 2000 - 1500 = 500 ms per record, shown as 2.0.
        setTimerInterval(HScrollBar1.Value)

        ' Each column gets its colours here, before any LED is lit.
        SetLEDStyles(Led1)
        SetLEDStyles(Led2)
        SetLEDStyles(Led3)
        SetLEDStyles(Led4)
        SetLEDStyles(Led5)
        SetLEDStyles(Led6)
        SetLEDStyles(Led7)

        Timer1.Enabled = False
        Me.TopMost = True
    End Sub

    ''' <summary>
    ''' Wraps to the first record so playback loops. After each tick rec_idx already points at the
    ''' next record to show, never one past the last, which the cursors read.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        displayAll(rec_idx)
        rec_idx += 1
        If rec_idx > total_rec - 1 Then
            rec_idx = 0
        End If

    End Sub

    ''' <summary>
    ''' Stores the index in disp_idx, so a later switch to NRM baselines on the record that is on
    ''' screen. The index goes through CInt, so it must fit in an Integer and lie within the channel
    ''' data.
    ''' </summary>
    Public Sub displayAll(ByVal data_idx As Long)
        disp_idx = data_idx
        DisplayLedRPM(data_idx)
        DisplayMessage(data_idx)
        ChangeGraphCursorPosition(CInt(data_idx))
        HighlightDataRow(CInt(data_idx))
    End Sub

    ''' <summary>
    ''' Each column takes its EGT channel (0 to 5) as the bar and its CHT channel (9 to 14) as the
    ''' marker. Led7 gets channel 18 with a marker of 0, so it shows no marker. The RPM text is
    ''' refreshed only while trace 29 is enabled; otherwise it keeps its last text.
    ''' </summary>
    Private Sub DisplayLedRPM(ByVal data_idx As Long)
        setLedValue(OptionGraph1.AxiPlotX1.Channel(0).DataY(CInt(data_idx)), OptionGraph1.AxiPlotX1.Channel(9).DataY(CInt(data_idx)), Led1)
        setLedValue(OptionGraph1.AxiPlotX1.Channel(1).DataY(CInt(data_idx)), OptionGraph1.AxiPlotX1.Channel(10).DataY(CInt(data_idx)), Led2)
        setLedValue(OptionGraph1.AxiPlotX1.Channel(2).DataY(CInt(data_idx)), OptionGraph1.AxiPlotX1.Channel(11).DataY(CInt(data_idx)), Led3)
        setLedValue(OptionGraph1.AxiPlotX1.Channel(3).DataY(CInt(data_idx)), OptionGraph1.AxiPlotX1.Channel(12).DataY(CInt(data_idx)), Led4)
        If cyl_num = 6 Then
            setLedValue(OptionGraph1.AxiPlotX1.Channel(4).DataY(CInt(data_idx)), OptionGraph1.AxiPlotX1.Channel(13).DataY(CInt(data_idx)), Led5)
            setLedValue(OptionGraph1.AxiPlotX1.Channel(5).DataY(CInt(data_idx)), OptionGraph1.AxiPlotX1.Channel(14).DataY(CInt(data_idx)), Led6)
        End If
        If OptionCfg.S_TraceCfg(18).enabled Then
            setLedValue(OptionGraph1.AxiPlotX1.Channel(18).DataY(CInt(data_idx)), 0, Led7)
        End If

        If OptionCfg.S_TraceCfg(29).enabled Then
            txtRPM.Text = OptionGraph1.AxiPlotX1.Channel(29).DataY(CInt(data_idx))
        End If
    End Sub

    ''' <summary>
    ''' Fills the two text boxes for the current step_idx. Steps 0 to 5 show the same channel pairs
    ''' as the LED columns; from step 7 on, the upper box shows one channel and the lower box a
    ''' fixed label. Double values become text by implicit conversion.
    ''' </summary>
    Private Sub DisplayMessage(ByVal data_idx As Long)
        Select Case step_idx
            Case STEP_DSP.E1
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(0).DataY(CInt(data_idx))
                txtCHT.Text = OptionGraph1.AxiPlotX1.Channel(9).DataY(CInt(data_idx))
            Case STEP_DSP.E2
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(1).DataY(CInt(data_idx))
                txtCHT.Text = OptionGraph1.AxiPlotX1.Channel(10).DataY(CInt(data_idx))
            Case STEP_DSP.E3
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(2).DataY(CInt(data_idx))
                txtCHT.Text = OptionGraph1.AxiPlotX1.Channel(11).DataY(CInt(data_idx))
            Case STEP_DSP.E4
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(3).DataY(CInt(data_idx))
                txtCHT.Text = OptionGraph1.AxiPlotX1.Channel(12).DataY(CInt(data_idx))
            Case STEP_DSP.E5
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(4).DataY(CInt(data_idx))
                txtCHT.Text = OptionGraph1.AxiPlotX1.Channel(13).DataY(CInt(data_idx))
            Case STEP_DSP.E6
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(5).DataY(CInt(data_idx))
                txtCHT.Text = OptionGraph1.AxiPlotX1.Channel(14).DataY(CInt(data_idx))
            Case STEP_DSP.T1
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(18).DataY(CInt(data_idx))
                ' Channel 27 goes in the lower box only when its trace is enabled; otherwise the
                ' label is shown.
                If OptionCfg.S_TraceCfg(27).enabled Then
                    txtCHT.Text = OptionGraph1.AxiPlotX1.Channel(27).DataY(CInt(data_idx))

                Else
                    txtCHT.Text = "TIT"
                End If
            Case STEP_DSP.OILT
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(21).DataY(CInt(data_idx))
                txtCHT.Text = "OIL"
            Case STEP_DSP.CLD
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(20).DataY(CInt(data_idx))
                txtCHT.Text = "CLD"
            Case STEP_DSP.BAT
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(37).DataY(CInt(data_idx))
                txtCHT.Text = "BAT"
            Case STEP_DSP.OAT
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(24).DataY(CInt(data_idx))
                txtCHT.Text = "OAT"
            Case STEP_DSP.DIF
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(31).DataY(CInt(data_idx))
                txtCHT.Text = "DIF"
            Case STEP_DSP.CDT
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(23).DataY(CInt(data_idx))
                ' The label depends on the CRBFound flag; channel 23 is shown either way.
                If CRBFound Then
                    txtCHT.Text = "CRB"
                Else
                    txtCHT.Text = "CDT"
                End If
            Case STEP_DSP.IAT
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(25).DataY(CInt(data_idx))
                txtCHT.Text = "IAT"
            Case STEP_DSP.RPM
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(29).DataY(CInt(data_idx))
                txtCHT.Text = "RPM"
            Case STEP_DSP.MAP
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(30).DataY(CInt(data_idx))
                txtCHT.Text = "MAP"
            Case STEP_DSP.USD
                txtEGT.Text = OptionGraph1.AxiPlotX1.Channel(26).DataY(CInt(data_idx))
                txtCHT.Text = "USD"


        End Select

    End Sub

    ''' <summary>
    ''' Turns a pair of readings into LED positions (1 is the bottom LED; 0 or less means none) and
    ''' redraws the column from scratch. The marker position is computed the same way in every mode,
    ''' and only the bar depends on lblMode. Any mode text other than P or NRM leaves x_egt at 0, so
    ''' no bar is drawn.
    ''' </summary>
    Private Sub setLedValue(ByVal egt_val As Double, ByVal cht_val As Double, ByRef ctl As GALDALOR.Instruments.LED.LED)
        Dim cylNrm_steps As Integer = 10
        Dim egt_steps, cht_steps, x_cht, x_egt As Integer
        Dim egt_nrm_step As Integer = 10

        ' Example: a CHT of 400 gives (400 - 250) / 22 + 1 = 7.82, rounded to 8. There is no upper
        ' cap here; turnOnCHTLed ignores positions outside 1 to 19, including readings under 250
        ' that round to 0 or below.
        If cht_val > 0 Then
            x_cht = Convert.ToInt32((cht_val - CHT_MIN) / cht_step + 1)
        Else
            x_cht = 0
        End If
        If lblMode.Text = "P" Then

            If egt_val > 0 Then
                ' Example: an EGT of 1300 gives (1300 - 800) / 47 + 1 = 11.64, rounded to 12 lit
                ' LEDs. Convert.ToInt32 rounds halves to even.
                x_egt = Convert.ToInt32((egt_val - EGT_MIN) / egt_step + 1)
                If x_egt > BAR_NUM Then
                    x_egt = BAR_NUM
                End If
            Else
                x_egt = 0
            End If

        ElseIf lblMode.Text = "NRM" Then
            ' The baseline slot is chosen by which LED control was passed in, so ctl must be one
            ' of Led1 to Led7.
            If ctl Is Led1 Then
                egt_steps = Convert.ToInt32(egt_val - EGT_NRM(0)) / cylNrm_steps
            ElseIf ctl Is Led2 Then
                egt_steps = Convert.ToInt32(egt_val - EGT_NRM(1)) / cylNrm_steps
            ElseIf ctl Is Led3 Then
                egt_steps = Convert.ToInt32(egt_val - EGT_NRM(2)) / cylNrm_steps
            ElseIf ctl Is Led4 Then
                egt_steps = Convert.ToInt32(egt_val - EGT_NRM(3)) / cylNrm_steps
            ElseIf ctl Is Led5 Then
                egt_steps = Convert.ToInt32(egt_val - EGT_NRM(4)) / cylNrm_steps
            ElseIf ctl Is Led6 Then
                egt_steps = Convert.ToInt32(egt_val - EGT_NRM(5)) / cylNrm_steps
            ElseIf ctl Is Led7 Then
                egt_steps = Convert.ToInt32(egt_val - EGT_NRM(6)) / cylNrm_steps
            End If
            x_egt = egt_steps + egt_nrm_step
            If x_egt > BAR_NUM Then
                x_egt = BAR_NUM
            End If
        End If

        ' The order matters: the marker is drawn last, so it can blank or light one LED of the
        ' finished bar.
        turnOffLed(ctl)
        turnOnEGTLed(ctl, x_egt)
        turnOnCHTLed(ctl, x_cht, x_egt)

    End Sub

    ''' <summary>
    ''' Maps the scroll value to milliseconds per record as 2000 - 10 × value, floored at 10.
    ''' Example: 150 gives 500 ms, shown as 2.0 records per second; 190 gives 100 ms (10.0); 199 and
    ''' 200 both end at 10 ms (100.0).
    ''' </summary>
    Private Sub setTimerInterval(ByVal s_value As Double)
        Dim value As Integer = CInt((2000 - 10 * s_value))
        If value < 10 Then
            value = 10
        End If
        Timer1.Interval = value

        lblSpeed.Text = Format(1000 / Timer1.Interval, "#.0")
    End Sub

    Private Sub HScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        ' Applies whether playback is running or paused.
        setTimerInterval(HScrollBar1.Value)
    End Sub

    ''' <summary>
    ''' lblMode's text is what setLedValue checks for the mode. Choosing NRM also captures new
    ''' baselines from the record on screen.
    ''' </summary>
    Private Sub ModeButtonsClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNRM.Click, btnP.Click
        If sender Is btnP Then
            lblMode.Text = "P"
        ElseIf sender Is btnNRM Then
            lblMode.Text = "NRM"
            setNrmMode()
        Else
            lblMode.Text = "I"
        End If

    End Sub

    ''' <summary>
    ''' Takes the EGT at record disp_idx as each column's baseline and redraws every shown column at
    ''' exactly 10 LEDs. Slots 4 to 6 are refreshed only when their trace is enabled; otherwise they
    ''' keep their earlier value, which starts at 0, and their column is just cleared.
    ''' </summary>
    Private Sub setNrmMode()
        Dim i As Integer
        ' The captured channel values are Doubles stored in Integer slots, so they are rounded.
        For i = 0 To 6
            Select Case i
                Case 0
                    EGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(0).DataY(CInt(disp_idx))
                    turnOffLed(Led1)
                    turnOnEGTLed(Led1, 10)
                Case 1
                    EGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(1).DataY(CInt(disp_idx))
                    turnOffLed(Led2)
                    turnOnEGTLed(Led2, 10)
                Case 2
                    EGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(2).DataY(CInt(disp_idx))
                    turnOffLed(Led3)
                    turnOnEGTLed(Led3, 10)
                Case 3
                    EGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(3).DataY(CInt(disp_idx))
                    turnOffLed(Led4)
                    turnOnEGTLed(Led4, 10)
                Case 4
                    turnOffLed(Led5)
                    If OptionCfg.S_TraceCfg(4).enabled Then
                        EGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(4).DataY(CInt(disp_idx))
                        turnOnEGTLed(Led5, 10)
                    End If
                Case 5
                    turnOffLed(Led6)
                    If OptionCfg.S_TraceCfg(5).enabled Then
                        EGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(5).DataY(CInt(disp_idx))
                        turnOnEGTLed(Led6, 10)
                    End If
                Case 6
                    turnOffLed(Led7)
                    If OptionCfg.S_TraceCfg(18).enabled Then
                        EGT_NRM(i) = OptionGraph1.AxiPlotX1.Channel(18).DataY(CInt(disp_idx))
                        turnOnEGTLed(Led7, 10)
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Sets all 19 LEDs to "Style1", which turnOnCHTLed also uses to blank one LED; Style1
    ''' therefore serves as unlit and Style2 as lit.
    ''' </summary>
    Private Sub turnOffLed(ByRef ctl As GALDALOR.Instruments.LED.LED)

        Dim i As Integer
        For i = 0 To 18
            ctl.LEDs(i).StyleID = "Style1"
        Next

    End Sub
    ''' <summary>
    ''' Lights LEDs 0 to x_egt - 1. Positions below 1 or above 19 light nothing, so callers clear
    ''' the column first. Any exception raised while setting styles is ignored.
    ''' </summary>
    Private Sub turnOnEGTLed(ByRef ctl As GALDALOR.Instruments.LED.LED, ByVal x_egt As Integer)
        Dim i As Integer
        Try
            If x_egt >= 1 And x_egt <= BAR_NUM Then
                For i = 0 To x_egt - 1
                    ctl.LEDs(i).StyleID = "Style2"
                Next

            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Draws the marker at LED x_cht - 1: inside the bar it is blanked to leave a dark gap, and at
    ''' or above the bar top it is lit. Example: with a bar of 12, marker 8 blanks index 7, marker
    ''' 15 lights index 14 on its own, and marker 12 leaves the top bar LED lit.
    ''' </summary>
    Private Sub turnOnCHTLed(ByRef ctl As GALDALOR.Instruments.LED.LED, ByVal x_cht As Integer, ByVal x_egt As Integer)
        Dim i As Integer
        If x_cht >= 1 And x_cht <= BAR_NUM Then
            i = x_cht - 1
            If x_cht < x_egt Then
                ctl.LEDs(i).StyleID = "Style1"
            Else
                ctl.LEDs(i).StyleID = "Style2"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero readings mean no marker, and no bar in P mode. The dot shown follows step_idx, so
    ''' callers reset it first, as btnStop does. Position 0 is then passed to
    ''' MainForm.initCursorPosition.
    ''' </summary>
    Private Sub resetSimulator()
        txtRPM.Text = ""
        VisibleDots()
        setLedValue(0, 0, Led1)
        setLedValue(0, 0, Led2)
        setLedValue(0, 0, Led3)
        setLedValue(0, 0, Led4)
        setLedValue(0, 0, Led5)
        setLedValue(0, 0, Led6)
        setLedValue(0, 0, Led7)

        txtEGT.Text = ""
        txtCHT.Text = ""

        MainForm.initCursorPosition(0)

    End Sub
    ''' <summary>
    ''' Hides every control in Panel1, then shows the dot for step_idx 0 to 6; steps 7 to 16 leave
    ''' every dot hidden.
    ''' </summary>
    Private Sub VisibleDots()
        Dim item As Object
        For Each item In Panel1.Controls
            item.visible = False
        Next
        Select Case step_idx
            Case 0
                Label1.Visible = True
            Case 1
                Label2.Visible = True
            Case 2
                Label3.Visible = True
            Case 3
                Label4.Visible = True
            Case 4
                Label5.Visible = True
            Case 5
                Label6.Visible = True
            Case 6
                Label7.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the width at 252 and the height between 280 and 336, moving the group boxes up by
    ''' however much the height is below 336. Example: a height of 300 gives tmp 36, so gpSpeed sits
    ''' at 196 and gpAction and gpMode at 228; at 336 they sit at 232 and 264.
    ''' </summary>
    Private Sub SingleSim_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Width = 252
        Dim tmp As Integer
        If Me.Height > 336 Then
            Me.Height = 336
            gpSpeed.Top = 232
            gpAction.Top = 264
            gpMode.Top = 264
        ElseIf Me.Height < 280 Then
            Me.Height = 280
            tmp = 336 - Me.Height
            gpSpeed.Top = 232 - tmp
            gpAction.Top = 264 - tmp
            gpMode.Top = gpAction.Top
        Else
            tmp = 336 - Me.Height
            gpSpeed.Top = 232 - tmp
            gpAction.Top = 264 - tmp
            gpMode.Top = gpAction.Top
        End If
    End Sub

    ''' <summary>
    ''' Moves one step back in STEP_DSP and one record back, both wrapping, then redraws. Steps 0 to
    ''' 3 are always taken; from step 4 up, the loop walks down past steps whose trace is disabled.
    ''' </summary>
    Private Sub btnBackward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackward.Click
        step_idx -= 1
        If step_idx >= 0 And step_idx <= 3 Then
        Else
            If step_idx < 0 Then
                step_idx = 16
            End If

            Dim i As Integer
            ' i and step_idx fall together, so Exit For keeps the enabled step. If steps 4 to 16
            ' are all disabled, the loop runs out at step 3. Example: from step 0 the index wraps
            ' to 16; with trace 26 off and trace 30 on, it stops at 15.
            For i = step_idx To 4 Step -1
                Select Case i
                    Case 16
                        If OptionCfg.S_TraceCfg(26).enabled Then
                            Exit For
                        End If
                    Case 15
                        If OptionCfg.S_TraceCfg(30).enabled Then
                            Exit For
                        End If
                    Case 14
                        If OptionCfg.S_TraceCfg(29).enabled Then
                            Exit For
                        End If
                    Case 13
                        If OptionCfg.S_TraceCfg(25).enabled Then
                            Exit For
                        End If
                    Case 12
                        If OptionCfg.S_TraceCfg(23).enabled Then
                            Exit For
                        End If
                    Case 11
                        If OptionCfg.S_TraceCfg(31).enabled Then
                            Exit For
                        End If
                    Case 10
                        If OptionCfg.S_TraceCfg(24).enabled Then
                            Exit For
                        End If
                    Case 9
                        If OptionCfg.S_TraceCfg(37).enabled Then
                            Exit For
                        End If
                    Case 8
                        If OptionCfg.S_TraceCfg(20).enabled Then
                            Exit For
                        End If
                    Case 7
                        If OptionCfg.S_TraceCfg(21).enabled Then
                            Exit For
                        End If
                    Case 6
                        If OptionCfg.S_TraceCfg(18).enabled Then
                            Exit For
                        End If
                    Case 5
                        If OptionCfg.S_TraceCfg(5).enabled Then
                            Exit For
                        End If
                    Case 4
                        If OptionCfg.S_TraceCfg(4).enabled Then
                            Exit For
                        End If
                End Select
                step_idx -= 1
            Next
        End If

        VisibleDots()

        ' The record moves too, wrapping from 0 to the last record.
        rec_idx -= 1
        If rec_idx < 0 Then
            rec_idx = total_rec - 1
        End If
        displayAll(rec_idx)
    End Sub

    ''' <summary>
    ''' Mirror of btnBackward: one step and one record forward, skipping steps 4 to 16 whose trace
    ''' is disabled.
    ''' </summary>
    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        step_idx += 1
        If step_idx > 16 Then
            step_idx = 0
        Else
            If step_idx >= 0 And step_idx <= 3 Then
            Else
                Dim i As Integer
                ' i and step_idx rise together; if no step from here to 16 is enabled, the loop
                ' ends at 17. Example: from step 3, with traces 4, 5 and 18 off and trace 21 on,
                ' steps 4, 5 and 6 are passed and it stops at 7.
                For i = step_idx To 16
                    Select Case i
                        Case 4
                            If OptionCfg.S_TraceCfg(4).enabled Then
                                Exit For
                            End If
                        Case 5
                            If OptionCfg.S_TraceCfg(5).enabled Then
                                Exit For
                            End If
                        Case 6
                            If OptionCfg.S_TraceCfg(18).enabled Then
                                Exit For
                            End If
                        Case 7
                            If OptionCfg.S_TraceCfg(21).enabled Then
                                Exit For
                            End If
                        Case 8
                            If OptionCfg.S_TraceCfg(20).enabled Then
                                Exit For
                            End If
                        Case 9
                            If OptionCfg.S_TraceCfg(37).enabled Then
                                Exit For
                            End If
                        Case 10
                            If OptionCfg.S_TraceCfg(24).enabled Then
                                Exit For
                            End If
                        Case 11
                            If OptionCfg.S_TraceCfg(31).enabled Then
                                Exit For
                            End If
                        Case 12
                            If OptionCfg.S_TraceCfg(23).enabled Then
                                Exit For
                            End If
                        Case 13
                            If OptionCfg.S_TraceCfg(25).enabled Then
                                Exit For
                            End If
                        Case 14
                            If OptionCfg.S_TraceCfg(29).enabled Then
                                Exit For
                            End If
                        Case 15
                            If OptionCfg.S_TraceCfg(30).enabled Then
                                Exit For
                            End If
                        Case 16
                            If OptionCfg.S_TraceCfg(26).enabled Then
                                Exit For
                            End If
                    End Select
                    step_idx += 1
                Next
            End If
        End If

        ' Catches the 17 left when the loop finds no enabled step, so the cycle wraps back to step
        ' 0.
        If step_idx > 16 Then
            step_idx = 0
        End If
        VisibleDots()
        rec_idx += 1
        If rec_idx > total_rec - 1 Then
            rec_idx = 0
        End If
        displayAll(rec_idx)
    End Sub

    ''' <summary>
    ''' Style entry 0 is black and entry 1 is gold for both On and Off, so an LED's look depends
    ''' only on the style it is given.
    ''' </summary>
    Private Sub SetLEDStyles(ByRef ctl As GALDALOR.Instruments.LED.LED)
        ctl.Styles(0).OnColor = Color.Black
        ctl.Styles(0).OffColor = Color.Black
        ctl.Styles(1).OnColor = Color.Gold
        ctl.Styles(1).OffColor = Color.Gold

    End Sub

    ''' <summary>
    ''' btnRun works as a toggle: checked runs the timer and offers Pause, unchecked stops it.
    ''' Checked and Text are read from sender late-bound.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        If sender.Checked = True Then
            Timer1.Enabled = True
            sender.Text = "Pause"
        Else
            Timer1.Enabled = False
            sender.Text = "Run"
        End If
    End Sub

    ''' <summary>
    ''' Stops playback and rewinds to record 0, step 0. Resetting disp_idx means NRM chosen now
    ''' baselines on record 0, and step_idx is zeroed before resetSimulator so the first dot is
    ''' shown.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        Timer1.Enabled = False
        btnRun.Checked = False
        btnRun.Text = "Run"
        rec_idx = 0
        disp_idx = 0
        step_idx = 0
        resetSimulator()
    End Sub

End Class
End Namespace
