' Drives the simulator window's LED bar displays and its playback controls. A shared step_idx
' picks which of fifteen display steps is current, and a shared rec_idx picks the data record. The
' forward and back buttons move both together, skip steps whose traces are disabled, reposition
' the dot markers through VisibleDots and then redraw through displayAll. Bars are drawn by
' assigning style IDs to LED segments, and the NRM button stores the current record's values for
' seven left and right columns. Run, pause and stop switch Timer1, and resizing keeps the form
' within a fixed size range.
Namespace EzPlot7._9
Partial Public Class TwinSim
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Step numbers held by step_idx, in display order from 0 to 14. The navigation handlers always
    ''' show the first four steps and show each later one only when its trace is enabled.
    ''' </summary>
    Private Enum STEP_DSP As Integer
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

    'Turn on 1-19 EGT led
    Private Sub turnOnEGTLed(ByRef ctl As GALDALOR.Instruments.LED.LED, ByVal x_egt As Integer)
        ' Lights segments 0 to x_egt-1 with Style2, so a value of 4 styles LEDs 0 to 3. Values
        ' below 1 or above BAR_NUM leave the bar unchanged. Higher segments are not cleared here,
        ' which is why setNrmMode calls turnOffLed first.
        If x_egt >= 1 And x_egt <= BAR_NUM Then
            For i As Integer = 0 To x_egt - 1
                ctl.LEDs(i).StyleID = "Style2"
            Next
        End If
    End Sub
    Private Sub turnOnCHTLed(ByRef ctl As GALDALOR.Instruments.LED.LED, ByVal x_cht As Integer, ByVal x_egt As Integer)
        ' Styles only the single segment at x_cht-1: Style1 when x_cht is below x_egt, otherwise
        ' Style2. For x_cht 5 and x_egt 8, segment 4 gets Style1; for x_cht 8 and x_egt 5, segment
        ' 7 gets Style2.
        If x_cht >= 1 And x_cht <= BAR_NUM Then
            Dim i As Integer = x_cht - 1
            If x_cht < x_egt Then
                ctl.LEDs(i).StyleID = "Style1"
            Else
                ctl.LEDs(i).StyleID = "Style2"
            End If
        End If
    End Sub

    'Make Visible None
    Private Sub VisibleDots()
        ' Dots are hidden through late binding on Object, so every control in both panels must
        ' expose Visible. Only steps 0 to 6 then show a left and right pair; steps 7 to 14 leave
        ' every dot hidden.
        Dim dot As Object
        For Each dot In plLDot.Controls
            dot.visible = False
        Next
        For Each dot In plRdot.Controls
            dot.visible = False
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
        End Select
    End Sub
    'Mode Buttons Click event (All Mode Buttons!)
    Private Sub ModeButtonsClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btP.Click, btNRM.Click
        ' Only the NRM button does more than relabel, because it also stores the current record
        ' through setNrmMode.
        If sender Is btP Then
            lblMode.Text = "P"
        ElseIf sender Is btNRM Then
            lblMode.Text = "NRM"
            setNrmMode()
        Else
            lblMode.Text = "I"
        End If
    End Sub
    Private Sub setNrmMode()
        ' For each of seven columns, stores the current record's left value (channels 0 to 5 and
        ' 18) in LEGT_NRM and its right value (channels 42 to 47 and 60, each 42 above its left
        ' partner) in REGT_NRM. It then clears that column's bars and lights ten segments. Columns
        ' 4 to 6 act only when their trace is enabled, with left and right checked separately, so
        ' a disabled side keeps its earlier value and bar.
        For i As Integer = 0 To 6
            Select Case i
                Case 0
                    LEGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(0).DataY(rec_idx)
                    REGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(42).DataY(rec_idx)
                    turnOffLed(LLed1)
                    turnOffLed(RLed1)
                    turnOnEGTLed(LLed1, 10)
                    turnOnEGTLed(RLed1, 10)
                Case 1
                    LEGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(1).DataY(rec_idx)
                    REGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(43).DataY(rec_idx)
                    turnOffLed(LLed2)
                    turnOffLed(RLed2)
                    turnOnEGTLed(LLed2, 10)
                    turnOnEGTLed(RLed2, 10)
                Case 2
                    LEGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(2).DataY(rec_idx)
                    REGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(44).DataY(rec_idx)
                    turnOffLed(LLed3)
                    turnOffLed(RLed3)
                    turnOnEGTLed(LLed3, 10)
                    turnOnEGTLed(RLed3, 10)
                Case 3
                    LEGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(3).DataY(rec_idx)
                    REGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(45).DataY(rec_idx)
                    turnOffLed(LLed4)
                    turnOffLed(RLed4)
                    turnOnEGTLed(LLed4, 10)
                    turnOnEGTLed(RLed4, 10)
                Case 4
                    If OptionCfg.T_TraceCfg(4).enabled Then
                        LEGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(4).DataY(rec_idx)
                        turnOffLed(LLed5)
                        turnOnEGTLed(LLed5, 10)
                    End If
                    If OptionCfg.T_TraceCfg(46).enabled Then
                        REGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(46).DataY(rec_idx)
                        turnOffLed(RLed5)
                        turnOnEGTLed(RLed5, 10)
                    End If
                Case 5
                    If OptionCfg.T_TraceCfg(5).enabled Then
                        LEGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(5).DataY(rec_idx)
                        turnOffLed(LLed6)
                        turnOnEGTLed(LLed6, 10)
                    End If
                    If OptionCfg.T_TraceCfg(47).enabled Then
                        REGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(47).DataY(rec_idx)
                        turnOffLed(RLed6)
                        turnOnEGTLed(RLed6, 10)
                    End If

                Case 6
                    If OptionCfg.T_TraceCfg(18).enabled Then
                        LEGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(18).DataY(rec_idx)
                        turnOffLed(LLed7)
                        turnOnEGTLed(LLed7, 10)
                    End If
                    If OptionCfg.T_TraceCfg(60).enabled Then
                        REGT_NRM(i) = Module1.OptionGraph1.AxiPlotX1.Channel(60).DataY(rec_idx)
                        turnOffLed(RLed7)
                        turnOnEGTLed(RLed7, 10)
                    End If
            End Select
        Next
    End Sub

    Private Sub TwinSim_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The width is pinned to CHT_MIN and the height is clamped to 280 through 312. The bottom
        ' groups move up by d, which is how far the height sits below 312. For a height of 300, d
        ' is 12, so gpSpeed goes to 200 and gpAction and gpMode go to 232. At or above 312 they
        ' sit at 212 and 244.
        Me.Width = CHT_MIN
        If Me.Height > 280 + 32 Then
            Me.Height = 280 + 32
            gpSpeed.Top = 244 - 32
            gpAction.Top = 276 - 32
            gpMode.Top = 276 - 32
        ElseIf Me.Height < 280 Then
            ' After this clamp d is 32, which places gpSpeed at 180 and the other two groups at
            ' 212.
            Me.Height = 280
            Dim d = (280 + 32) - Me.Height
            gpSpeed.Top = 244 - 32 - d
            gpAction.Top = 276 - 32 - d
            gpMode.Top = 276 - 32 - d
        Else
            Dim d = (280 + 32) - Me.Height
            gpSpeed.Top = 244 - 32 - d
            gpAction.Top = 276 - 32 - d
            gpMode.Top = 276 - 32 - d
        End If
    End Sub

    Private Sub chkRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRun.Click
        ' sender is read through late binding, so only a control that has Checked and Text, such
        ' as chkRun, can be wired to this handler.
        If sender.checked = True Then
            Timer1.Enabled = True
            sender.Text = "Pause"
        Else
            Timer1.Enabled = False
            sender.Text = "Run"

        End If
    End Sub

    Private Sub btStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btStop.Click
        ' Playback is stopped and the run box is reset before both indices return to zero, so
        ' resetSimulator starts from the first record and the first step.
        Timer1.Enabled = False
        chkRun.Checked = False
        chkRun.Text = "Run"
        rec_idx = 0
        step_idx = 0
        resetSimulator()
    End Sub

    Private Sub btnBackward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackward.Click
        step_idx = step_idx - 1
        ' Steps 0 to 3 need no check. Below 0 the search starts at 14 and walks down to step 4,
        ' stopping at the first step whose trace is enabled; most steps accept either the left or
        ' the right trace. If no trace is enabled, step_idx ends at 3. For example, pressing back
        ' at step 7 with trace 18 disabled and trace 5 enabled lands on step 5.
        If step_idx < 0 Or step_idx > 3 Then
            If step_idx < 0 Then step_idx = 14
            Dim i As Integer
            For i = step_idx To 4 Step -1
                Select Case i
                    Case STEP_DSP.USD
                        If OptionCfg.T_TraceCfg(27).enabled Or OptionCfg.T_TraceCfg(69).enabled Then Exit For
                    Case STEP_DSP.RPM
                        If OptionCfg.T_TraceCfg(25).enabled Or OptionCfg.T_TraceCfg(67).enabled Then Exit For
                    Case STEP_DSP.MAP
                        If OptionCfg.T_TraceCfg(24).enabled Or OptionCfg.T_TraceCfg(66).enabled Then Exit For
                    Case STEP_DSP.CDT
                        If OptionCfg.T_TraceCfg(22).enabled Or OptionCfg.T_TraceCfg(64).enabled Then Exit For
                    Case STEP_DSP.DIF
                        If OptionCfg.T_TraceCfg(26).enabled Or OptionCfg.T_TraceCfg(68).enabled Then Exit For
                    Case STEP_DSP.BAT
                        If OptionCfg.T_TraceCfg(84).enabled Or OptionCfg.T_TraceCfg(85).enabled Then Exit For
                    Case STEP_DSP.CLD
                        If OptionCfg.T_TraceCfg(20).enabled Or OptionCfg.T_TraceCfg(62).enabled Then Exit For
                    Case STEP_DSP.OILT
                        If OptionCfg.T_TraceCfg(21).enabled Or OptionCfg.T_TraceCfg(63).enabled Then Exit For
                    Case STEP_DSP.T1
                        If OptionCfg.T_TraceCfg(18).enabled Then Exit For
                    Case STEP_DSP.E6
                        If OptionCfg.T_TraceCfg(5).enabled Then Exit For
                    Case STEP_DSP.E5
                        If OptionCfg.T_TraceCfg(4).enabled Then Exit For
                End Select
                step_idx = step_idx - 1
            Next
        End If
        VisibleDots()
        ' The record moves with the step and wraps from 0 to total_rec-1.
        rec_idx = rec_idx - 1
        If rec_idx < 0 Then rec_idx = total_rec - 1
        displayAll(rec_idx)
    End Sub

    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        step_idx = step_idx + 1
        ' Going past 14 wraps to step 0, while steps 4 and up search upward for the first enabled
        ' step. If none is found, step_idx reaches 15 and the check after the loop wraps it to 0.
        ' For example, stepping forward from 3 with trace 4 disabled and trace 5 enabled lands on
        ' step 5.
        If step_idx > 14 Then
            step_idx = 0
        ElseIf step_idx < 0 Or step_idx > 3 Then
            Dim i As Integer
            For i = step_idx To 14
                Select Case i
                    Case STEP_DSP.E5
                        If OptionCfg.T_TraceCfg(4).enabled Then Exit For
                    Case STEP_DSP.E6
                        If OptionCfg.T_TraceCfg(5).enabled Then Exit For
                    Case STEP_DSP.T1
                        If OptionCfg.T_TraceCfg(18).enabled Then Exit For
                    Case STEP_DSP.OILT
                        If OptionCfg.T_TraceCfg(21).enabled Or OptionCfg.T_TraceCfg(63).enabled Then Exit For
                    Case STEP_DSP.CLD
                        If OptionCfg.T_TraceCfg(20).enabled Or OptionCfg.T_TraceCfg(62).enabled Then Exit For
                    Case STEP_DSP.BAT
                        If OptionCfg.T_TraceCfg(84).enabled Or OptionCfg.T_TraceCfg(85).enabled Then Exit For
                    Case STEP_DSP.DIF
                        If OptionCfg.T_TraceCfg(26).enabled Or OptionCfg.T_TraceCfg(68).enabled Then Exit For
                    Case STEP_DSP.CDT
                        If OptionCfg.T_TraceCfg(22).enabled Or OptionCfg.T_TraceCfg(64).enabled Then Exit For
                    Case STEP_DSP.MAP
                        If OptionCfg.T_TraceCfg(24).enabled Or OptionCfg.T_TraceCfg(66).enabled Then Exit For
                    Case STEP_DSP.RPM
                        If OptionCfg.T_TraceCfg(25).enabled Or OptionCfg.T_TraceCfg(67).enabled Then Exit For
                    Case STEP_DSP.USD
                        If OptionCfg.T_TraceCfg(27).enabled Or OptionCfg.T_TraceCfg(69).enabled Then Exit For
                End Select
                step_idx = step_idx + 1
            Next
        End If
        If step_idx > 14 Then step_idx = 0
        VisibleDots()
        rec_idx = rec_idx + 1
        ' Wraps the record from the last one back to 0, mirroring the backward button.
        If rec_idx > total_rec - 1 Then rec_idx = 0
        displayAll(rec_idx)
    End Sub

    'Property of LED
    Private Sub SetLEDStyles(ByVal ctl As GALDALOR.Instruments.LED.LED)
        ' Each style uses the same colour for on and off, so a segment's look depends only on
        ' which style is assigned to it: black for the first style, gold for the second.
        ctl.Styles(0).OnColor = Color.Black
        ctl.Styles(0).OffColor = Color.Black
        ctl.Styles(1).OnColor = Color.Gold
        ctl.Styles(1).OffColor = Color.Gold
    End Sub

End Class
End Namespace
