Namespace EzPlot7._9
''' <summary>
''' A small window that replays recorded engine data as LED bars and numeric readouts. It drives the
''' chart cursors and the spreadsheet row.
''' </summary>
Public Class SingleSim

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#Region "Define Internal Variables"
    Private actionArr As ArrayList
    Private modeArr As ArrayList
    Private dotArr As ArrayList
    Private step_idx As Integer
    Public rec_idx As Long = 0
    Private disp_idx As Long = 0
    Public total_rec As Long
    Private egt_step As Integer
    Private cht_step As Integer
    Private cyl_num As Integer
    ''' <summary>
    ''' There is one baseline per LED column: indices 0 to 5 for Led1 to Led6, and 6 for Led7.
    ''' </summary>
    Private EGT_NRM(6) As Integer

    ''' <summary>
    ''' Each value equals the step_idx that DisplayMessage uses for that reading.
    ''' </summary>
    Private Enum STEP_DSP
        E1 = 0
        E2 = 1
        E3 = 2
        E4 = 3
        E5 = 4
        E6 = 5
        T1 = 6
        OILT = 7
        CLD = 8
        BAT = 9
        OAT = 10
        DIF = 11
        CDT = 12
        IAT = 13
        RPM = 14
        MAP = 15
        USD = 16
    End Enum

    Const EGT_MAX As Integer = 1650
    Const EGT_MIN As Integer = 800
    Const CHT_MAX As Integer = 650
    Const CHT_MIN As Integer = 250
    ''' <summary>
    ''' This must equal the designer's NumLeds of 19 on every LED column. turnOffLed and
    ''' turnOnEGTLed index LEDs 0 to BAR_NUM - 1.
    ''' </summary>
    Const BAR_NUM As Integer = 19
#End Region

    ''' <summary>
    ''' Name: SingleSim_Load
    ''' <p>Abstract: This is a event process function that loads the form and initializes the form's parameters.  Parameters are visibility of gauges and objects, background colors and other visual effects, and finally background images.
    ''' </p>
    ''' </summary>
    ''' <param name="sender">Tells which object had activated the event that called this function.</param>
    ''' <param name="e">Holds information about the state of the object that had activated the event.  Note: some events do not activate any information and the value of this parameter will remain empty.</param>
    ''' <remarks>Call when the form loads.
    ''' </remarks>
    Private Sub SingleSim_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The cylinder count decides whether Led5 and Led6 are shown and fed.
        cyl_num = RawData1.Cyl_Num
        total_rec = RawData1.getTotalRec()
        rec_idx = 0

        actionArr = New ArrayList
        With actionArr
            .Add(chkRun)
            .Add(btStop)
            .Add(btnForward)
            .Add(btnBackward)
        End With

        modeArr = New ArrayList
        With modeArr
            .Add(btP)
            .Add(btNRM)
        End With

        lblMode.Text = "P"

        Led1.Visible = True
        Led2.Visible = True
        Led3.Visible = True
        Led4.Visible = True

        ' Any count other than 6 hides the fifth and sixth columns.
        If cyl_num = 6 Then
            Led5.Visible = True
            Led6.Visible = True
        Else
            Led5.Visible = False
            Led6.Visible = False
        End If

        If OptionCfg.S_TraceCfg(18).enabled = True Then
            Led7.Visible = True
        Else
            Led7.Visible = False
        End If

        dotArr = New ArrayList
        With dotArr
            .Add(Label1)
            .Add(Label2)
            .Add(Label3)
            .Add(Label4)
            .Add(Label5)
            .Add(Label6)
            .Add(Label7)
        End With

        Dim dotLabel As Object
        For Each dotLabel In dotArr
            dotLabel.visible = False
        Next
        ' Only the first dot is shown, matching step_idx 0.
        Label1.Visible = True

        step_idx = 0
        ' The Integer assignment rounds the quotient. 850 / 18 = 47.2 gives 47, and 400 / 18 =
        ' 22.2 gives 22. These steps feed every P-mode and CHT bar height.
        egt_step = (EGT_MAX - EGT_MIN) / (BAR_NUM - 1)
        cht_step = (CHT_MAX - CHT_MIN) / (BAR_NUM - 1)

        ' This replaces the designer's 1..210 range.
        HScrollBar1.Minimum = 0
        HScrollBar1.Maximum = 200
        HScrollBar1.Value = 150
        ' This call is made explicitly because Value was already 150 from the designer, so
        ' assigning 150 again does not change the value.
        Call setTimerInterval(HScrollBar1.Value)

        Timer1.Enabled = False
        ' This keeps the simulator above the main form while the charts and spreadsheet follow
        ' along.
        Me.TopMost = True
    End Sub

    ''' <summary>
    ''' Name: Timer1_Tick
    ''' <p>Abstract: This event processing function, re-run the core display logic by incrementing the record index.  The core diplay logic include data display information and updating the leds.
    ''' </p>
    ''' </summary>
    ''' <param name="sender">Tells which object had activated the event that called this function.</param>
    ''' <param name="e">Holds information about the state of the object that had activated the event.  Note: some events do not activate any information and the value of this parameter will remain empty.</param>
    ''' <remarks>Call on each tick of the timer.
    ''' </remarks>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Playback loops, so the tick after the last record shows record 0. rec_idx is left
        ' pointing at the next record to show.
        If rec_idx > total_rec - 1 Then
            rec_idx = 0
        End If
        Call displayAll(rec_idx)
        rec_idx += 1
    End Sub

    ''' <summary>
    ''' Name: displayAll
    ''' <p>Abstract: This method initiates and displays the data display leds and the text data display objects.  It also resets the cursors and move to spreadsheet and RSA to the next record.
    ''' </p>
    ''' </summary>
    ''' <param name="data_idx">Index of next record</param>
    ''' <remarks>Call from Timer1_Tick(), btnBackward_Click() and btnForward_Click().
    ''' </remarks>
    Public Sub displayAll(ByVal data_idx As Long)
        disp_idx = data_idx
        Call DisplayLedRPM(data_idx)
        Call DisplayMessage(data_idx)
        MainForm.setCursorPosition(Graph1.AxiPlotX1, data_idx)
        MainForm.setCursorPosition(OptionGraph1.AxiPlotX1, data_idx)
        ' The spreadsheet row is two higher than the record index, so record 0 highlights row 2.
        RawData1.highlightCsvsheetRow(data_idx + 2)
    End Sub

    ''' <summary>
    ''' Name: DisplayLedRPM
    ''' <p>Abstract: This method sends to the individual LED displays the data.
    ''' </p>
    ''' </summary>
    ''' <param name="data_idx">Index of next record</param>
    ''' <remarks>Call from displayAll().
    ''' </remarks>
    Private Sub DisplayLedRPM(ByVal data_idx As Long)

        ' EGT for cylinders 1 to 6 comes from channels 0 to 5, and the matching CHT from channels
        ' 9 to 14.
        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(0).DataY(data_idx), OptionGraph1.AxiPlotX1.Channel(9).DataY(data_idx), Led1)
        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(1).DataY(data_idx), OptionGraph1.AxiPlotX1.Channel(10).DataY(data_idx), Led2)
        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(2).DataY(data_idx), OptionGraph1.AxiPlotX1.Channel(11).DataY(data_idx), Led3)
        Call setLedValue(OptionGraph1.AxiPlotX1.Channel(3).DataY(data_idx), OptionGraph1.AxiPlotX1.Channel(12).DataY(data_idx), Led4)

        If cyl_num = 6 Then
            Call setLedValue(OptionGraph1.AxiPlotX1.Channel(4).DataY(data_idx), OptionGraph1.AxiPlotX1.Channel(13).DataY(data_idx), Led5)
            Call setLedValue(OptionGraph1.AxiPlotX1.Channel(5).DataY(data_idx), OptionGraph1.AxiPlotX1.Channel(14).DataY(data_idx), Led6)
        End If

        If OptionCfg.S_TraceCfg(18).enabled = True Then
            ' A CHT of 0 is passed so that this column never gets a CHT dot.
            Call setLedValue(OptionGraph1.AxiPlotX1.Channel(18).DataY(data_idx), 0, Led7)
        End If

        ' When channel 29 is disabled, txtRPM keeps whatever text it last had.
        If OptionCfg.S_TraceCfg(29).enabled = True Then
            txtRPM.Text = CStr(OptionGraph1.AxiPlotX1.Channel(29).DataY(data_idx))
        End If
    End Sub

    ''' <summary>
    ''' Name: DisplayMessage
    ''' <p>Abstract: This method displays the text data of the current step.
    ''' </p>
    ''' </summary>
    ''' <param name="data_idx">Index of next record</param>
    ''' <remarks>Call from displayAll().
    ''' </remarks>
    Private Sub DisplayMessage(ByVal data_idx As Long)

        ' Steps 0 to 5 show one cylinder's EGT and CHT. From step 7 on, txtEGT holds the value and
        ' txtCHT holds its label. The case values match STEP_DSP.
        Select Case step_idx
            Case 0
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(0).DataY(data_idx))
                txtCHT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(9).DataY(data_idx))
            Case 1
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(1).DataY(data_idx))
                txtCHT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(10).DataY(data_idx))
            Case 2
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(2).DataY(data_idx))
                txtCHT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(11).DataY(data_idx))
            Case 3
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(3).DataY(data_idx))
                txtCHT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(12).DataY(data_idx))
            Case 4
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(4).DataY(data_idx))
                txtCHT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(13).DataY(data_idx))
            Case 5
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(5).DataY(data_idx))
                txtCHT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(14).DataY(data_idx))
            Case 6
                ' txtCHT shows channel 27 when it is enabled, and otherwise the label "TIT".
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(18).DataY(data_idx))
                If OptionCfg.S_TraceCfg(27).enabled = True Then
                    txtCHT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(27).DataY(data_idx))
                Else
                    txtCHT.Text = "TIT"
                End If
            Case 7
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(21).DataY(data_idx))
                txtCHT.Text = "OIL"
            Case 8
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(20).DataY(data_idx))
                txtCHT.Text = "CLD"
            Case 9
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(37).DataY(data_idx))
                txtCHT.Text = "BAT"
            Case 10
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(24).DataY(data_idx))
                txtCHT.Text = "OAT"
            Case 11
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(31).DataY(data_idx))
                txtCHT.Text = "DIF"
            Case 12
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(23).DataY(data_idx))
                If CRBFound Then
                    txtCHT.Text = "CRB"
                Else
                    txtCHT.Text = "CDT"
                End If
            Case 13
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(25).DataY(data_idx))
                txtCHT.Text = "IAT"
            Case 14
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(29).DataY(data_idx))
                txtCHT.Text = "RPM"
            Case 15
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(30).DataY(data_idx))
                txtCHT.Text = "MAP"
            Case 16
                txtEGT.Text = CStr(OptionGraph1.AxiPlotX1.Channel(26).DataY(data_idx))
                txtCHT.Text = "USD"
        End Select
    End Sub

    ''' <summary>
    ''' Name: setLedValue
    ''' <p>Abstract: This method initiates and displays the data display information from BOTTOM to TOP for each and individual LED.
    ''' </p>
    ''' </summary>
    ''' <param name="egt_val">EGT value</param>
    ''' <param name="cht_val">CHT value</param>
    ''' <param name="ctl">Led Control name</param>
    ''' <remarks>Call from DisplayLedRPM().
    ''' </remarks>
    Private Sub setLedValue(ByVal egt_val As Double, ByVal cht_val As Double, ByRef ctl As GALDALOR.Instruments.LED.LED)
        Dim x_egt, x_cht As Integer
        Dim egtDelta As Integer = 10
        Dim egtNrmVal As Integer
        Dim egtSpacer As Integer = 10

        ' The Counting Algorithm assumes the bottom is the starting point and the top is the ending point.
        If cht_val > 0 Then
            ' CHT maps onto the same 19 positions as EGT, one position per cht_step degrees above
            ' CHT_MIN. For example, 400 gives (400 - 250) / 22 + 1 = 7.8, which rounds to 8, so
            ' the dot sits on LED index 7. A reading of zero or below yields 0, and turnOnCHTLed
            ' then draws no dot.
            x_cht = CType((cht_val - CHT_MIN) / cht_step + 1, Integer)
        Else
            x_cht = 0
        End If

        ' lblMode.Text doubles as the display-mode state and is compared as an exact string. If it
        ' is neither "P" nor "NRM", x_egt stays 0 and only the CHT dot can appear.
        If lblMode.Text = "P" Then
            If egt_val > 0 Then
                ' For example, 1400 gives (1400 - 800) / 47 + 1 = 13.8, which rounds to 14 lit
                ' positions. A result outside 1..BAR_NUM leaves the column dark, because
                ' turnOnEGTLed ignores it.
                x_egt = CType((egt_val - EGT_MIN) / egt_step + 1, Integer)
            Else
                x_egt = 0
            End If
        ElseIf lblMode.Text = "NRM" Then

            If ctl Is Led1 Then
                ' The difference is rounded to Integer and divided, and the quotient is rounded
                ' again into egtNrmVal. Each 10 degrees away from the captured baseline moves the
                ' bar one position.
                egtNrmVal = CType(egt_val - EGT_NRM(0), Integer) / egtDelta
            ElseIf ctl Is Led2 Then
                egtNrmVal = CType(egt_val - EGT_NRM(1), Integer) / egtDelta
            ElseIf ctl Is Led3 Then
                egtNrmVal = CType(egt_val - EGT_NRM(2), Integer) / egtDelta
            ElseIf ctl Is Led4 Then
                egtNrmVal = CType(egt_val - EGT_NRM(3), Integer) / egtDelta
            ElseIf ctl Is Led5 Then
                egtNrmVal = CType(egt_val - EGT_NRM(4), Integer) / egtDelta
            ElseIf ctl Is Led6 Then
                egtNrmVal = CType(egt_val - EGT_NRM(5), Integer) / egtDelta
            ElseIf ctl Is Led7 Then
                egtNrmVal = CType(egt_val - EGT_NRM(6), Integer) / egtDelta
            End If
            ' The baseline sits at egtSpacer positions. For example, baseline 1350 and reading
            ' 1380 give 3 + 10 = 13, and reading 1300 gives -5 + 10 = 5. Anything 100 or more
            ' below the baseline ends at 0 or less and shows nothing.
            x_egt = egtNrmVal + egtSpacer
            If x_egt > BAR_NUM Then
                x_egt = BAR_NUM
            End If
        End If

        ' Order matters here. The column is cleared first, then the EGT bar is drawn, and the CHT
        ' dot is drawn last so that it can override one position of the bar.
        Call turnOffLed(ctl)
        Call turnOnEGTLed(ctl, x_egt)
        Call turnOnCHTLed(ctl, x_cht, x_egt)
    End Sub

    ''' <summary>
    ''' Name: setTimerInterval
    ''' <p>Abstract : This method set the timer interval constant and also sets the execution speed of the simulator.  This method also prints on the scrollbar the current state of the execution speed.
    ''' </p>
    ''' </summary>
    ''' <param name="s_value">Scroll value</param>
    ''' <remarks>Call from SingleSim_Load() and HScrollBar1_ValueChanged().
    ''' </remarks>
    Private Sub setTimerInterval(ByVal s_value As Double)
        Dim interval_val As Integer

        ' The slider runs 0..200, so the interval falls from 2000 ms to 0 ms and is floored at 10
        ' ms. For example, 150 gives 500 ms, displayed as "2.0" updates per second.
        interval_val = 2000 - 10 * s_value
        If interval_val < 10 Then
            interval_val = 10
        End If
        Timer1.Interval = interval_val
        ' This shows updates per second. A 10 ms interval displays "100.0".
        lblSpeed.Text = Format(1000 / Timer1.Interval, "#.0")

    End Sub
    ''' <summary>
    ''' Name :  HScrollBar1_ValueChanged
    ''' <p>Abstract : This event processing function fires every time the mouse left-button clicks the slide button on the scroll bar.  The slide button locates between the even backward and forward arrow keys on the scroll bar.  This event process function triggers the sub function that set the constant variable which determines the execution speed.
    ''' </p>
    ''' </summary>
    ''' <param name="sender">Tells which object had activated the event that called this function.</param>
    ''' <param name="e">Holds information about the state of the object that had activated the event.  Note: some events do not activate any information and the value of this parameter will remain empty.</param>
    ''' <remarks>Call when clicking on the scroll bar or pressing the arrow keys to increment or decrement the scroll value.
    ''' </remarks>
    Private Sub HScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        Call setTimerInterval(HScrollBar1.Value)
    End Sub

    ''' <summary>
    ''' Name : ModeButtonsClickEvent
    ''' <p>Abstract: This event processing function help define the forms item visibilities and in addition set the RPM and Percentage views.  This event function help change the form's four views.
    ''' </p>
    ''' </summary>
    ''' <param name="sender">Tells which object had activated the event that called this function.</param>
    ''' <param name="e">Holds information about the state of the object that had activated the event.  Note: some events do not activate any information and the value of this parameter will remain empty.</param>
    ''' <remarks>Call when button is active.
    ''' </remarks>
    Private Sub ModeButtonsClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btP.Click, btNRM.Click
        If sender Is btP Then
            lblMode.Text = "P"
        ElseIf sender Is btNRM Then
            lblMode.Text = "NRM"
            Call setNrmMode()
        Else
            lblMode.Text = "I"
        End If
    End Sub

    ''' <summary>
    ''' Name :  setNrmMode
    ''' <p>Abstract: This method contains the NRM algorithm which manipulates EGT data and hence displays data on all 7 Led's.
    ''' </p>
    ''' </summary>
    ''' <remarks>Call from ModeButtonsClickEvent.
    ''' </remarks>
    Private Sub setNrmMode()
        Dim i As Integer
        For i = 0 To 6
            Select Case i
                Case 0
                    ' The baseline is read from disp_idx, the record last displayed, whether it
                    ' came from a timer tick or a step click.
                    EGT_NRM(0) = OptionGraph1.AxiPlotX1.Channel(0).DataY(disp_idx)
                    Call turnOffLed(Led1)
                    ' Every column shows the 10-position baseline bar at once, without waiting for
                    ' the next displayed record.
                    Call turnOnEGTLed(Led1, 10)
                Case 1
                    EGT_NRM(1) = OptionGraph1.AxiPlotX1.Channel(1).DataY(disp_idx)
                    Call turnOffLed(Led2)
                    Call turnOnEGTLed(Led2, 10)
                Case 2
                    EGT_NRM(2) = OptionGraph1.AxiPlotX1.Channel(2).DataY(disp_idx)
                    Call turnOffLed(Led3)
                    Call turnOnEGTLed(Led3, 10)
                Case 3
                    EGT_NRM(3) = OptionGraph1.AxiPlotX1.Channel(3).DataY(disp_idx)
                    Call turnOffLed(Led4)
                    Call turnOnEGTLed(Led4, 10)
                Case 4
                    Call turnOffLed(Led5)
                    ' Led5, Led6 and Led7 get a baseline only when their trace is enabled.
                    ' Otherwise their EGT_NRM entry keeps its previous value.
                    If OptionCfg.S_TraceCfg(4).enabled = True Then
                        EGT_NRM(4) = OptionGraph1.AxiPlotX1.Channel(4).DataY(disp_idx)
                        Call turnOnEGTLed(Led5, 10)
                    End If
                Case 5
                    Call turnOffLed(Led6)
                    If OptionCfg.S_TraceCfg(5).enabled = True Then
                        EGT_NRM(5) = OptionGraph1.AxiPlotX1.Channel(5).DataY(disp_idx)
                        Call turnOnEGTLed(Led6, 10)
                    End If
                Case 6
                    Call turnOffLed(Led7)
                    If OptionCfg.S_TraceCfg(18).enabled = True Then
                        EGT_NRM(6) = OptionGraph1.AxiPlotX1.Channel(18).DataY(disp_idx)
                        Call turnOnEGTLed(Led7, 10)
                    End If
            End Select
        Next i

    End Sub


    ''' <summary>
    ''' Name: turnOffLed
    ''' <p>Abstract: This method turns the led off.
    ''' </p>
    ''' </summary>
    ''' <param name="ctl">Led Control name</param>
    ''' <remarks>Call from setLedValue(), setNrmMode().
    ''' </remarks>
    Private Sub turnOffLed(ByRef ctl As GALDALOR.Instruments.LED.LED)
        Dim i As Integer

        For i = 0 To BAR_NUM - 1
            ctl.LEDs(i).StyleID = "Style1"
        Next i
    End Sub

    ''' <summary>
    ''' Name :  turnOnEGTLed
    ''' <p>Abstract: This method turns the led on.
    ''' </p>
    ''' </summary>
    ''' <param name="ctl">Led Control name</param>
    ''' <param name="x_egt">X(EGT) value</param>
    ''' <remarks>Call from setLedValue(), setNrmMode().
    ''' </remarks>
    Private Sub turnOnEGTLed(ByRef ctl As GALDALOR.Instruments.LED.LED, ByVal x_egt As Integer)
        Dim i As Integer
        If x_egt >= 1 And x_egt <= BAR_NUM Then
            For i = 0 To x_egt - 1
                ctl.LEDs(i).StyleID = "Style2"
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Name :  turnOnCHTLed
    ''' <p>Abstract: This method turns the led on.
    ''' </p>
    ''' </summary>
    ''' <param name="ctl">Led Control name</param>
    ''' <param name="x_cht">X(CHT) value</param>
    ''' <param name="x_egt">X(EGT) value</param>
    ''' <remarks>Call from setLedValue().
    ''' </remarks>
    Private Sub turnOnCHTLed(ByRef ctl As GALDALOR.Instruments.LED.LED, ByVal x_cht As Integer, ByVal x_egt As Integer)
        Dim i As Integer
        If x_cht >= 1 And x_cht <= BAR_NUM Then
            i = x_cht - 1
            ' When the CHT position falls inside the lit EGT bar, it is shown as a dark gap.
            ' Otherwise it is a single lit dot at or above the bar's top.
            If x_cht < x_egt Then
                ctl.LEDs(i).StyleID = "Style1"
            Else
                ctl.LEDs(i).StyleID = "Style2"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Name : VisibleDots
    ''' <p>Abstract: This method turns the dots visibility on and off.
    ''' </p>
    ''' </summary>
    ''' <remarks>Call buttonBackward() and buttonForward().
    ''' </remarks>
    Private Sub VisibleDots()
        Dim dotLabel As Object

        ' Every control in Panel1 is a dot label, so all of them are hidden. Steps 7 to 16 leave
        ' every dot hidden.
        For Each dotLabel In Panel1.Controls
            dotLabel.visible = False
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
    ''' Name: SingleSim_Resize
    ''' <p>Abstract: This method set the length of the form.  If the user enlarges the screen, this function sets the appropriate space in between the gauges and the groupboxes.
    ''' </p>
    ''' </summary>
    ''' <param name="sender">Tells which object had activated the event that called this function.</param>
    ''' <param name="e">Holds information about the state of the object that had activated the event.  Note: some events do not activate any information and the value of this parameter will remain empty.</param>
    ''' <remarks>Call when resizing the screen.
    ''' </remarks>
    Private Sub SingleSim_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The width is fixed. The height is clamped between 280 and 336.
        Me.Width = 252

        If Me.Height > 336 Then
            Me.Height = 336
            gpSpeed.Top = 232
            gpAction.Top = 264
            gpMode.Top = 264
        ElseIf Me.Height < 280 Then
            Me.Height = 280
            Dim speed As Integer
            ' The group boxes move up by however much the form is shorter than 336. At a height of
            ' 280 this is 56, giving gpSpeed.Top 176 and gpAction.Top 208.
            speed = 336 - Me.Height
            gpSpeed.Top = 232 - speed
            gpAction.Top = 264 - speed
            gpMode.Top = gpAction.Top
        Else
            Dim speed As Integer
            speed = 336 - Me.Height
            ' For example, a height of 300 gives a shift of 36, so gpSpeed.Top becomes 196 and
            ' gpAction.Top becomes 228.
            gpSpeed.Top = 232 - speed
            gpAction.Top = 264 - speed
            gpMode.Top = gpAction.Top
        End If
    End Sub

    ''' <summary>
    ''' Name: btnBackward_Click
    ''' <p>Abstract: This method steps backwards in the simulator's current display which include the individual LED display and text display data.  If the switches are turned off in the options page, this method skips those objects.  In general, the system assumes a certain set of switches are turned off.  Hence, this method incorporates dynamically the switches status.
    ''' </p>
    ''' </summary>
    ''' <param name="sender">Tells which object had activated the event that called this function.</param>
    ''' <param name="e">Holds information about the state of the object that had activated the event.  Note: some events do not activate any information and the value of this parameter will remain empty.</param>
    ''' <remarks>Call when user click on the screens backward arrow button.
    ''' </remarks>
    Private Sub btnBackward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackward.Click
        Dim k As Integer
        Dim numStep As Integer
        step_idx = step_idx - 1
        ' Steps 0 to 3 are always shown. Higher steps are shown only when the trace index checked
        ' in the table below is enabled.
        If Not (step_idx >= 0 And step_idx <= 3) Then
            If step_idx < 0 Then
                ' Stepping back from 0 wraps to 16 and then walks down past disabled steps.
                step_idx = 16
            End If
            ' Each disabled step decrements step_idx. If every step from here down to 4 is
            ' disabled, step_idx ends at 3. For example, from 7 with traces 18, 5 and 4 disabled,
            ' the result is 3.
            For k = step_idx To 4 Step -1
                numStep = k
                Select Case numStep
                    Case 16
                        If OptionCfg.S_TraceCfg(26).enabled = True Then Exit For
                    Case 15
                        If OptionCfg.S_TraceCfg(30).enabled = True Then Exit For
                    Case 14
                        If OptionCfg.S_TraceCfg(29).enabled = True Then Exit For
                    Case 13
                        If OptionCfg.S_TraceCfg(25).enabled = True Then Exit For
                    Case 12
                        If OptionCfg.S_TraceCfg(23).enabled = True Then Exit For
                    Case 11
                        If OptionCfg.S_TraceCfg(31).enabled = True Then Exit For
                    Case 10
                        If OptionCfg.S_TraceCfg(24).enabled = True Then Exit For
                    Case 9
                        If OptionCfg.S_TraceCfg(37).enabled = True Then Exit For
                    Case 8
                        If OptionCfg.S_TraceCfg(20).enabled = True Then Exit For
                    Case 7
                        If OptionCfg.S_TraceCfg(21).enabled = True Then Exit For
                    Case 6
                        If OptionCfg.S_TraceCfg(18).enabled = True Then Exit For
                    Case 5
                        If OptionCfg.S_TraceCfg(5).enabled = True Then Exit For
                    Case 4
                        If OptionCfg.S_TraceCfg(4).enabled = True Then Exit For
                End Select
                step_idx = step_idx - 1
            Next k
        End If
        Call VisibleDots()
        ' Each step click also moves one record, wrapping from the first record to the last.
        rec_idx = rec_idx - 1
        If rec_idx < 0 Then
            rec_idx = total_rec - 1
        End If
        Call displayAll(rec_idx)

    End Sub


    ''' <summary>
    ''' Name: btnForward_Click
    ''' <p>Abstract: This method steps forwards in the simulator's current display which include the individual LED display and text display data.  If the switches are turned off in the options page, this method skips those objects.  In general, the system assumes a certain set of switches are turned off.  Hence, this method incorporates dynamically the switches status.
    ''' </p>
    ''' </summary>
    ''' <param name="sender">Tells which object had activated the event that called this function.</param>
    ''' <param name="e">Holds information about the state of the object that had activated the event.  Note: some events do not activate any information and the value of this parameter will remain empty.</param>
    ''' <remarks>Call when user click on the screens forward arrow button.
    ''' </remarks>
    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        Dim k As Integer
        Dim numStep As Integer
        step_idx = step_idx + 1
        If step_idx > 16 Then
            step_idx = 0
        ElseIf Not (step_idx >= 0 And step_idx <= 3) Then

            ' The trace indices checked here must match the channels DisplayMessage shows for the
            ' same step, and the table in btnBackward_Click.
            For k = step_idx To 16
                numStep = k
                Select Case numStep
                    Case 4
                        If OptionCfg.S_TraceCfg(4).enabled = True Then Exit For
                    Case 5
                        If OptionCfg.S_TraceCfg(5).enabled = True Then Exit For
                    Case 6
                        If OptionCfg.S_TraceCfg(18).enabled = True Then Exit For
                    Case 7
                        If OptionCfg.S_TraceCfg(21).enabled = True Then Exit For
                    Case 8
                        If OptionCfg.S_TraceCfg(20).enabled = True Then Exit For
                    Case 9
                        If OptionCfg.S_TraceCfg(37).enabled = True Then Exit For
                    Case 10
                        If OptionCfg.S_TraceCfg(24).enabled = True Then Exit For
                    Case 11
                        If OptionCfg.S_TraceCfg(31).enabled = True Then Exit For
                    Case 12
                        If OptionCfg.S_TraceCfg(23).enabled = True Then Exit For
                    Case 13
                        If OptionCfg.S_TraceCfg(25).enabled = True Then Exit For
                    Case 14
                        If OptionCfg.S_TraceCfg(29).enabled = True Then Exit For
                    Case 15
                        If OptionCfg.S_TraceCfg(30).enabled = True Then Exit For
                    Case 16
                        If OptionCfg.S_TraceCfg(26).enabled = True Then Exit For
                End Select
                step_idx = step_idx + 1
            Next k
        End If
        ' If no enabled step exists above the starting point, the loop leaves step_idx at 17,
        ' which wraps to 0 here.
        If step_idx > 16 Then
            step_idx = 0
        End If
        Call VisibleDots()
        ' Moving past the last record wraps to record 0.
        rec_idx = rec_idx + 1
        If rec_idx > total_rec - 1 Then
            rec_idx = 0
        End If
        Call displayAll(rec_idx)
    End Sub

    Private Sub SetLEDStyles(ByRef ctl As GALDALOR.Instruments.LED.LED)

        ' This mirrors the designer's Style1 and Style2 colours: black for dark positions and gold
        ' for lit ones.
        ctl.Styles(0).OnColor = System.Drawing.Color.Black
        ctl.Styles(0).OffColor = System.Drawing.Color.Black

        ctl.Styles(1).OnColor = System.Drawing.Color.Gold
        ctl.Styles(1).OffColor = System.Drawing.Color.Gold

    End Sub

    ''' <summary>
    ''' Name :  chkRun_Click
    ''' <p>Abstract: This method continues or pause the running simulator.
    ''' </p>
    ''' </summary>
    ''' <param name="sender">Tells which object had activated the event that called this function.</param>
    ''' <param name="e">Holds information about the state of the object that had activated the event.  Note: some events do not activate any information and the value of this parameter will remain empty.</param>
    ''' <remarks>Call when clicking the Pause and Run button.
    ''' </remarks>
    Private Sub chkRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRun.Click
        ' By the time Click runs, Checked already holds the new state, so checked means running.
        If sender.Checked() = True Then
            Timer1.Enabled = True
            sender.Text() = "Pause"
        Else
            Timer1.Enabled = False
            sender.Text() = "Run"
        End If
    End Sub

    ''' <summary>
    ''' Name : btStop_Click
    ''' <p>Abstract: This method stops and rewinds the simulator to the beginning.
    ''' </p>
    ''' </summary>
    ''' <param name="sender">Tells which object had activated the event that called this function.</param>
    ''' <param name="e">Holds information about the state of the object that had activated the event.  Note: some events do not activate any information and the value of this parameter will remain empty.</param>
    ''' <remarks>Call when pushing the Stop button.
    ''' </remarks>
    Private Sub btStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btStop.Click
        Timer1.Enabled = False
        ' Setting Checked does not raise Click, so the button text is reset here by hand.
        chkRun.Checked = False
        chkRun.Text = "Run"
        rec_idx = 0
        disp_idx = 0
        step_idx = 0
        Call resetSimulator()
    End Sub

End Class
End Namespace
