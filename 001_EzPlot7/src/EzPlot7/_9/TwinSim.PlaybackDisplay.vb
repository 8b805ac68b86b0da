' Plays back recorded engine data one record at a time on a form with left and right LED bar
' columns and numeric labels. Load sets up which columns are visible, the bar step sizes and the
' timer speed from the scroll bar. On each Timer1 tick, the current record index goes to
' displayAll. displayAll lights the bars through DisplayLed and setLedValue, fills the labels
' through DisplayMessage, moves the cursors on three graphs and highlights the matching sheet row.
' All values are read from OptionGraph1's plot channels, where a right-side channel usually sits
' 42 above its left-side counterpart. The state they share is rec_idx, step_idx, egt_step,
' cht_step and the mode text in lblMode, so Load must run before any display call.
Imports GALDALOR.Instruments
Namespace EzPlot7._9
Partial Public Class TwinSim
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the cylinder count and record count from RawData1 and starts at record 0. Timer1 is
    ''' left disabled at the end, so no record is shown until the timer is enabled.
    ''' </summary>
    Private Sub TwinSim_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cyl_num = RawData1.Cyl_Num
        total_rec = RawData1.getTotalRec
        rec_idx = 0

        ' actionArr groups the run, stop, forward and backward controls, and modeArr groups the
        ' two mode buttons. lblMode.Text is the mode flag that setLedValue reads, so the bars
        ' start on the P scale.
        actionArr = New ArrayList()
        actionArr.Add(chkRun)
        actionArr.Add(btStop)
        actionArr.Add(btnForward)
        actionArr.Add(btnBackward)

        modeArr = New ArrayList()
        modeArr.Add(btP)
        modeArr.Add(btNRM)
        lblMode.Text = "P"

        LLed1.Visible = True
        RLed1.Visible = True
        LLed2.Visible = True
        RLed2.Visible = True
        LLed3.Visible = True
        RLed3.Visible = True
        LLed4.Visible = True
        RLed4.Visible = True
        ' Columns 5 and 6 are shown only for six-cylinder data, and DisplayLed applies the same
        ' cyl_num = 6 test before driving them.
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
        ' Visibility of the seventh pair on both sides follows trace 18, while DisplayLed drives
        ' RLed7 only when trace 60 is enabled.
        If OptionCfg.T_TraceCfg(18).enabled = True Then
            LLed7.Visible = True
            RLed7.Visible = True
        Else
            LLed7.Visible = False
            RLed7.Visible = False
        End If
        ' Hides every control in both dot panels through late-bound access, then shows only the
        ' first dot on each side.
        Dim obj As Object
        For Each obj In plLDot.Controls()
            obj.visible = False
        Next obj
        For Each obj In plRdot.Controls()
            obj.visible = False
        Next obj
        Ldot1.Visible = True
        Rdot1.Visible = True

        ' egt_step and cht_step are the degrees per bar segment that setLedValue divides by, so
        ' they must be set before the first record is displayed.
        step_idx = 0
        egt_step = 47
        cht_step = 22

        ' The starting value of 150 gives an interval of 2000 - 1500 = 500 ms, which is shown as
        ' 2.0 records per second.
        HScrollBar1.Minimum = 0
        HScrollBar1.Maximum = 200
        HScrollBar1.Value = 150
        setTimerInterval(HScrollBar1.Value)

        SetLEDStyles(LLed1)
        SetLEDStyles(LLed2)
        SetLEDStyles(LLed3)
        SetLEDStyles(LLed4)
        SetLEDStyles(LLed5)
        SetLEDStyles(LLed6)
        SetLEDStyles(LLed7)
        SetLEDStyles(RLed1)
        SetLEDStyles(RLed2)
        SetLEDStyles(RLed3)
        SetLEDStyles(RLed4)
        SetLEDStyles(RLed5)
        SetLEDStyles(RLed6)
        SetLEDStyles(RLed7)

        Timer1.Enabled = False
    End Sub

    Private Sub HScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        setTimerInterval(HScrollBar1.Value)
    End Sub

    ''' <summary>
    ''' Maps the scroll value linearly to the tick interval: 0 gives 2000 ms and each unit removes
    ''' 10 ms. lblSpeed shows ticks per second, so a value of 100 gives 1000 ms, shown as "1.0".
    ''' </summary>
    Private Sub setTimerInterval(ByVal s_value As Double)
        Timer1.Interval = 2000 - 10 * s_value
        lblSpeed.Text = Format$(1000 / Timer1.Interval, "#.0")
    End Sub


    ''' <summary>
    ''' Shows the current record, then advances. Once rec_idx passes the last record (total_rec -
    ''' 1), it wraps to 0, so playback loops.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If rec_idx > total_rec - 1 Then rec_idx = 0
        displayAll(rec_idx)
        rec_idx += 1
    End Sub

    ''' <summary>
    ''' Public entry for showing one record. It updates the LEDs, the labels and the cursors on
    ''' three graphs, then highlights sheet row data_idx + 2, so the sheet row stays two ahead of
    ''' the zero-based record index.
    ''' </summary>
    Public Sub displayAll(ByVal data_idx As Long)
        DisplayLed(data_idx)
        DisplayMessage(data_idx)

        MainForm.setCursorPosition(Graph1.AxiPlotX1, data_idx)
        MainForm.setCursorPosition(OptionGraph1.AxiPlotX1, data_idx)
        MainForm.setCursorPosition(RightGraph1.AxiPlotX1, data_idx)

        RawData1.highlightCsvsheetRow(data_idx + 2)
    End Sub

    ''' <summary>
    ''' The header labels depend only on step_idx: steps 0-5 are titled EGT/CHT, step 6 is titled
    ''' TIT/FF when trace 23 or 65 is enabled, and every other step is blank.
    ''' </summary>
    Private Sub DisplayMessage(ByVal data_idx As Long)

        If step_idx >= 0 And step_idx <= 5 Then
            lblEGT.Text = "EGT"
            lblCHT.Text = "CHT"
        ElseIf step_idx = 6 Then
            If OptionCfg.T_TraceCfg(23).enabled = True Or OptionCfg.T_TraceCfg(65).enabled = True Then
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

        ' For steps 0-5, left EGT is channel step_idx, left CHT is step_idx + 9, and the right
        ' side adds 42 to each. For example, step 2 reads channels 2, 11, 44 and 53. A step_idx
        ' outside 0-14 leaves the four value labels unchanged.
        Select Case step_idx
            Case 0
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(0).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(9).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(42).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(51).DataY(data_idx)
            Case 1
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(1).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(10).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(43).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(52).DataY(data_idx)
            Case 2
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(2).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(11).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(44).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(53).DataY(data_idx)

            Case 3
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(3).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(12).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(45).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(54).DataY(data_idx)

            Case 4
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(4).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(13).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(46).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(55).DataY(data_idx)

            Case 5
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(5).DataY(data_idx)
                LCHT.Text = OptionGraph1.AxiPlotX1.Channel(14).DataY(data_idx)
                REGT.Text = OptionGraph1.AxiPlotX1.Channel(47).DataY(data_idx)
                RCHT.Text = OptionGraph1.AxiPlotX1.Channel(56).DataY(data_idx)

            ' Step 6 shows channels 18 and 60. Each CHT label shows channel 23 or 65 when that
            ' trace is enabled, and otherwise the literal text "TIT".
            Case 6
                LEGT.Text = OptionGraph1.AxiPlotX1.Channel(18).DataY(data_idx)
                If OptionCfg.T_TraceCfg(23).enabled = True Then
                    LCHT.Text = OptionGraph1.AxiPlotX1.Channel(23).DataY(data_idx)
                Else
                    LCHT.Text = "TIT"
                End If

                REGT.Text = OptionGraph1.AxiPlotX1.Channel(60).DataY(data_idx)
                If OptionCfg.T_TraceCfg(65).enabled = True Then
                    RCHT.Text = OptionGraph1.AxiPlotX1.Channel(65).DataY(data_idx)
                Else
                    RCHT.Text = "TIT"
                End If
            ' Steps 7-14 put one optional value per side in the EGT label, blank when its trace is
            ' disabled, and a fixed name in the CHT label. The right channel is the left channel
            ' plus 42.
            Case 7
                If OptionCfg.T_TraceCfg(21).enabled = True Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(21).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "OIL"

                If OptionCfg.T_TraceCfg(63).enabled = True Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(63).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "OIL"
            Case 8
                If OptionCfg.T_TraceCfg(20).enabled = True Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(20).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "CLD"
                If OptionCfg.T_TraceCfg(62).enabled = True Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(62).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "CLD"
            ' Step 9 breaks the +42 pattern: the left value comes from channel 85, the right from
            ' 84, and the two CHT labels differ (OAT and BAT).
            Case 9
                If OptionCfg.T_TraceCfg(85).enabled = True Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(85).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "OAT"

                If OptionCfg.T_TraceCfg(84).enabled = True Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(84).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "BAT"
            Case 10
                If OptionCfg.T_TraceCfg(26).enabled = True Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(26).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "DIF"
                If OptionCfg.T_TraceCfg(68).enabled = True Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(68).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "DIF"
            Case 11
                If OptionCfg.T_TraceCfg(22).enabled = True Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(22).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "CDT"

                If OptionCfg.T_TraceCfg(64).enabled = True Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(64).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "CDT"
            Case 12
                If OptionCfg.T_TraceCfg(25).enabled = True Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(25).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "RPM"

                If OptionCfg.T_TraceCfg(67).enabled = True Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(67).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "RPM"
            Case 13
                If OptionCfg.T_TraceCfg(24).enabled = True Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(24).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "MAP"

                If OptionCfg.T_TraceCfg(66).enabled = True Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(66).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "MAP"
            Case 14
                If OptionCfg.T_TraceCfg(27).enabled = True Then
                    LEGT.Text = OptionGraph1.AxiPlotX1.Channel(27).DataY(data_idx)
                Else
                    LEGT.Text = ""
                End If
                LCHT.Text = "USD"

                If OptionCfg.T_TraceCfg(69).enabled = True Then
                    REGT.Text = OptionGraph1.AxiPlotX1.Channel(69).DataY(data_idx)
                Else
                    REGT.Text = ""
                End If
                RCHT.Text = "USD"

        End Select

    End Sub

    ''' <summary>
    ''' Each call passes one EGT and CHT channel pair to one LED column, using the same channel
    ''' mapping as DisplayMessage steps 0-5.
    ''' </summary>
    Private Sub DisplayLed(ByVal data_idx As Long)

        setLedValue(OptionGraph1.AxiPlotX1.Channel(0).DataY(data_idx), _
                OptionGraph1.AxiPlotX1.Channel(9).DataY(data_idx), _
                LLed1)
        setLedValue(OptionGraph1.AxiPlotX1.Channel(42).DataY(data_idx), _
                    OptionGraph1.AxiPlotX1.Channel(51).DataY(data_idx), _
                    RLed1)
        setLedValue(OptionGraph1.AxiPlotX1.Channel(1).DataY(data_idx), _
                    OptionGraph1.AxiPlotX1.Channel(10).DataY(data_idx), _
                    LLed2)
        setLedValue(OptionGraph1.AxiPlotX1.Channel(43).DataY(data_idx), _
                    OptionGraph1.AxiPlotX1.Channel(52).DataY(data_idx), _
                    RLed2)
        setLedValue(OptionGraph1.AxiPlotX1.Channel(2).DataY(data_idx), _
                    OptionGraph1.AxiPlotX1.Channel(11).DataY(data_idx), _
                    LLed3)
        setLedValue(OptionGraph1.AxiPlotX1.Channel(44).DataY(data_idx), _
                    OptionGraph1.AxiPlotX1.Channel(53).DataY(data_idx), _
                    RLed3)
        setLedValue(OptionGraph1.AxiPlotX1.Channel(3).DataY(data_idx), _
                    OptionGraph1.AxiPlotX1.Channel(12).DataY(data_idx), _
                    LLed4)
        setLedValue(OptionGraph1.AxiPlotX1.Channel(45).DataY(data_idx), _
                    OptionGraph1.AxiPlotX1.Channel(54).DataY(data_idx), _
                    RLed4)
        ' Cylinders 5 and 6 are updated only when cyl_num = 6, matching the visibility set in
        ' Load.
        If cyl_num = 6 Then
            setLedValue(OptionGraph1.AxiPlotX1.Channel(4).DataY(data_idx), _
                        OptionGraph1.AxiPlotX1.Channel(13).DataY(data_idx), _
                        LLed5)
            setLedValue(OptionGraph1.AxiPlotX1.Channel(46).DataY(data_idx), _
                        OptionGraph1.AxiPlotX1.Channel(55).DataY(data_idx), _
                        RLed5)
            setLedValue(OptionGraph1.AxiPlotX1.Channel(5).DataY(data_idx), _
                        OptionGraph1.AxiPlotX1.Channel(14).DataY(data_idx), _
                        LLed6)
            setLedValue(OptionGraph1.AxiPlotX1.Channel(47).DataY(data_idx), _
                        OptionGraph1.AxiPlotX1.Channel(56).DataY(data_idx), _
                        RLed6)
        End If

        ' The seventh pair passes 0 as the CHT value, so setLedValue sets cht_idx to 0 for these
        ' columns. The left column is gated by trace 18 and the right by trace 60.
        If OptionCfg.T_TraceCfg(18).enabled = True Then
            setLedValue(OptionGraph1.AxiPlotX1.Channel(18).DataY(data_idx), _
                       0, _
                       LLed7)
        End If
        If OptionCfg.T_TraceCfg(60).enabled = True Then
            setLedValue(OptionGraph1.AxiPlotX1.Channel(60).DataY(data_idx), _
                       0, _
                       RLed7)
        End If


    End Sub

    ''' <summary>
    ''' Converts one EGT and one CHT reading into segment indexes, then clears the column and
    ''' relights it. offset and step_length are used only in NRM mode.
    ''' </summary>
    Private Sub setLedValue(ByVal egt_val As Double, ByVal cht_val As Double, ByRef ctl As GALDALOR.Instruments.LED.LED)
        Dim cht_idx, egt_idx, x As Integer
        Dim offset As Integer = 10
        Dim step_length As Integer = 10

        ' CHT segment = round((cht - 250) / cht_step + 1). With cht_step 22, a reading of 360
        ' gives 110 / 22 + 1 = 6. Convert.ToInt32 rounds halves to even. Readings between 0 and
        ' 250 give 1 or less, possibly negative, and readings of 0 or below give 0.
        If cht_val > 0 Then
            cht_idx = Convert.ToInt32((cht_val - 250) / cht_step + 1)
        Else
            cht_idx = 0
        End If

        ' lblMode.Text selects the EGT scale. Any text other than "P" or "NRM" leaves egt_idx at
        ' its default of 0.
        If lblMode.Text = "P" Then
            If egt_val > 0 Then
                ' P mode uses an absolute scale from 800: with egt_step 47, a reading of 1270
                ' gives 470 / 47 + 1 = 11.
                egt_idx = Convert.ToInt32((egt_val - 800) / egt_step + 1)
            Else
                egt_idx = 0
            End If
        ElseIf lblMode.Text = "NRM" Then
            ' NRM mode picks a per-column reference from LEGT_NRM or REGT_NRM (index 0-6) by
            ' object identity. x is the difference from that reference in steps of 10 degrees,
            ' rounded when stored as an Integer. If ctl matches no column, x stays 0.
            If ctl Is LLed1 Then
                x = Convert.ToInt32(egt_val - LEGT_NRM(0)) / step_length
            ElseIf ctl Is LLed2 Then
                x = Convert.ToInt32(egt_val - LEGT_NRM(1)) / step_length
            ElseIf ctl Is LLed3 Then
                x = Convert.ToInt32(egt_val - LEGT_NRM(2)) / step_length
            ElseIf ctl Is LLed4 Then
                x = Convert.ToInt32(egt_val - LEGT_NRM(3)) / step_length
            ElseIf ctl Is LLed5 Then
                x = Convert.ToInt32(egt_val - LEGT_NRM(4)) / step_length
            ElseIf ctl Is LLed6 Then
                x = Convert.ToInt32(egt_val - LEGT_NRM(5)) / step_length
            ElseIf ctl Is LLed7 Then
                x = Convert.ToInt32(egt_val - LEGT_NRM(6)) / step_length
            ElseIf ctl Is RLed1 Then
                x = Convert.ToInt32(egt_val - REGT_NRM(0)) / step_length
            ElseIf ctl Is RLed2 Then
                x = Convert.ToInt32(egt_val - REGT_NRM(1)) / step_length
            ElseIf ctl Is RLed3 Then
                x = Convert.ToInt32(egt_val - REGT_NRM(2)) / step_length
            ElseIf ctl Is RLed4 Then
                x = Convert.ToInt32(egt_val - REGT_NRM(3)) / step_length
            ElseIf ctl Is RLed5 Then
                x = Convert.ToInt32(egt_val - REGT_NRM(4)) / step_length
            ElseIf ctl Is RLed6 Then
                x = Convert.ToInt32(egt_val - REGT_NRM(5)) / step_length
            ElseIf ctl Is RLed7 Then
                x = Convert.ToInt32(egt_val - REGT_NRM(6)) / step_length
            End If

            ' Adding offset 10 places a reading equal to its reference at segment 10. For example,
            ' 1350 against a reference of 1300 gives 50 / 10 = 5, then 15. The index is capped at
            ' BAR_NUM above but has no floor, so a reading more than about 100 below the reference
            ' gives a negative index.
            egt_idx = x + offset
            If egt_idx > BAR_NUM Then
                egt_idx = BAR_NUM
            End If

        End If

        ' The order matters: clearing first removes the previous record's segments before the new
        ' ones are styled. The CHT call also receives egt_idx.
        turnOffLed(ctl)

        turnOnEGTLed(ctl, egt_idx)

        turnOnCHTLed(ctl, cht_idx, egt_idx)

    End Sub
    ''' <summary>
    ''' Resets segments 0 through 18, nineteen in all, to "Style1", so every LED passed here must
    ''' have at least nineteen segments.
    ''' </summary>
    Private Sub turnOffLed(ByRef ctl As GALDALOR.Instruments.LED.LED)
        Dim j As Integer
        For j = 0 To 18
            ctl.LEDs(j).StyleID = "Style1"
        Next
    End Sub
End Class
End Namespace
