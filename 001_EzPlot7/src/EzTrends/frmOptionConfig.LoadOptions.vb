' Loads the trace options form for either a single or a twin data set, chosen by RawData1.IsTwin.
' loadOption is the entry point: it applies saved preferences if present, enables one mode's
' panels and disables the other's, then builds ordered lists of color buttons, checkboxes and axis
' selectors whose positions are trace indices into S_TraceCfg or T_TraceCfg. Those lists supply
' each trace's color, checked state and axis number. Traces with no recorded data are then
' disabled, and CheckYAxisVisible shows only the Y axes that some live trace uses. DefaultAxis
' separately resets one axis's range and its text boxes.
Imports PribeNix.DrawObj
Imports PribeNix.DrawData
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports JRO
Imports System.IO
Imports System.Windows.Forms.ComboBox
Imports System.Xml

Namespace EzTrends
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides all four axes, then shows one for each trace that is both checked and enabled, so an
    ''' axis stays hidden only when no live trace points to it. axis_num is 1-based: a trace set to
    ''' axis 3 makes Axis(2) visible, so axis_num must lie between 1 and 4.
    ''' </summary>
    Private Sub CheckYAxisVisible()
        Axis(0).visible = False
        Axis(1).visible = False
        Axis(2).visible = False
        Axis(3).visible = False
        Dim i As Integer
        If RawData1.IsTwin = False Then
            ' Single mode covers trace indices 0 to 51; the entry at position 52 of chkboxArr has
            ' no axis selector and is not examined here.
            For i = 0 To 51
                If S_TraceCfg(i).checked = True And S_TraceCfg(i).enabled = True Then
                    Axis(S_TraceCfg(i).axis_num - 1).visible = True
                End If
            Next
        Else
            ' Twin mode covers 89 traces, indices 0 to 88.
            For i = 0 To 88
                If T_TraceCfg(i).checked = True And T_TraceCfg(i).enabled = True Then
                    Axis(T_TraceCfg(i).axis_num - 1).visible = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Turns every control in the single-mode panels, plus their line width selector and clear-all
    ''' button, on or off together. loadOption calls it with the opposite flag to
    ''' EnabledTwinControls, so only one mode's options can be edited.
    ''' </summary>
    Private Sub EnabledSingleControls(ByVal flg As Boolean)
        Dim ctrl As Control
        For Each ctrl In Panel1.Controls
            ctrl.Enabled = flg
        Next
        For Each ctrl In Panel2.Controls
            ctrl.Enabled = flg
        Next
        sLineWidth.Enabled = flg
        btnClrAll.Enabled = flg
    End Sub

    ''' <summary>
    ''' Twin-mode counterpart of EnabledSingleControls, covering the seven twin panels, their line
    ''' width selector and their clear-all button.
    ''' </summary>
    Private Sub EnabledTwinControls(ByVal flg As Boolean)
        Dim ctrl As Control
        For Each ctrl In Panel5.Controls
            ctrl.Enabled = flg
        Next
        For Each ctrl In Panel6.Controls
            ctrl.Enabled = flg
        Next
        For Each ctrl In Panel11.Controls
            ctrl.Enabled = flg
        Next
        For Each ctrl In Panel7.Controls
            ctrl.Enabled = flg
        Next
        For Each ctrl In Panel8.Controls
            ctrl.Enabled = flg
        Next
        For Each ctrl In Panel9.Controls
            ctrl.Enabled = flg
        Next
        For Each ctrl In Panel10.Controls
            ctrl.Enabled = flg
        Next
        tLineWidth.Enabled = flg
        btnClearAllT.Enabled = flg
    End Sub

    ''' <summary>
    ''' Resets one of the four axes (index 0 to 3) to its fixed range, writing the same values to
    ''' the axis and to its max/min text boxes; any other index changes nothing. Str puts a leading
    ''' space before non-negative numbers, so txtMax1 becomes " 2700", while axis 3's maximum is
    ''' written as the literal "50.0".
    ''' </summary>
    Private Sub DefaultAxis(ByVal axis_idx As Integer)
        Select Case axis_idx
            Case 0
                txtMax1.Text = Str(2700)
                txtMin1.Text = Str(500)
                Me.Axis(0).max = 2700
                Me.Axis(0).min = 500
                Me.Axis(0).isDecimal = False
            Case 1
                txtMax2.Text = Str(800)
                txtMin2.Text = Str(500)
                Me.Axis(1).max = 800
                Me.Axis(1).min = 500
                Me.Axis(1).isDecimal = False
            Case 2
                txtMax3.Text = Str(100)
                txtMin3.Text = Str(0)
                Me.Axis(2).max = 100
                Me.Axis(2).min = 0
                Me.Axis(2).isDecimal = False
             Case 3
                txtMax4.Text = "50.0"
                txtMin4.Text = Str(0.0)
                Me.Axis(3).max = 50
                Me.Axis(3).min = 0.0
                ' Axis 3 is the only default axis flagged as decimal.
                Me.Axis(3).isDecimal = True
    End Select
    End Sub

    ''' <summary>
    ''' The position in chkboxArr is the variable index passed to GetVariables, so the checkbox
    ''' order must match RawData1's variable order. A trace with no recorded data is disabled in
    ''' both the config and its checkbox, and CheckYAxisVisible then ignores it.
    ''' </summary>
    Private Sub EnabledTraceCfg(ByRef trace_cfg() As TraceCfg)
        Dim idx As Integer
        Dim obj As Object
        idx = 0
        ' idx advances once per checkbox, so it walks trace indices upward from 0 in list order;
        ' trace_cfg needs at least as many elements as chkboxArr holds.
        For Each obj In chkboxArr
            Dim struct As DrawData.data_struct
            struct = RawData1.GetVariables(idx)
            If struct.exist = True Then
                trace_cfg(idx).enabled = True
                obj.enabled = True
            Else
                trace_cfg(idx).enabled = False
                obj.enabled = False
            End If
            idx = idx + 1
        Next
    End Sub

    ''' <summary>
    ''' Order matters here. The control lists are built and copied into the trace configs before
    ''' EnabledTraceCfg walks chkboxArr. CheckYAxisVisible runs last because it reads the enabled,
    ''' checked and axis_num values set by the earlier steps.
    ''' </summary>
    Public Sub loadOption()
        ' Saved preferences are applied first, when Preferences.xml sits in the application
        ' folder, so the control values read below reflect them; without the file the controls
        ' keep their current values.
        If File.Exists(Application.StartupPath & "\Preferences.xml") Then
            LoadPrefs()
        End If

        If RawData1.IsTwin = False Then
            EnabledTwinControls (False)
            EnabledSingleControls (True)
            loadSingleControls()
            ' line_width takes the active mode's selector value, the same choice SetLineWidth
            ' makes.
            line_width = Convert.ToInt32(sLineWidth.Value)
            EnabledTraceCfg(S_TraceCfg)
        Else
            EnabledSingleControls (False)
            EnabledTwinControls (True)
            loadTwinControls()
            line_width = Convert.ToInt32(tLineWidth.Value)
            EnabledTraceCfg(T_TraceCfg)
        End If
        SetAxisMaxMin()
        CheckYAxisVisible()
    End Sub

    ''' <summary>
    ''' Rebuilds the three ordered lists from scratch on each call, then copies colors, checked
    ''' states and axis numbers into S_TraceCfg. Each entry's position is its trace index, so
    ''' buttons and checkboxes must stay in the same order. Position 0 pairs Button19 with cbE1,
    ''' position 18 pairs Button1 with cbT1, and position 52 pairs Button45 with cbMARK.
    ''' </summary>
    Private Sub loadSingleControls()
        btnArr = New ArrayList
        chkboxArr = New ArrayList
        axisArr = New ArrayList
        Dim idx = 0
        btnArr.Add(Button19)
        btnArr.Add(Button20)
        btnArr.Add(Button21)
        btnArr.Add(Button22)
        btnArr.Add(Button23)
        btnArr.Add(Button24)
        btnArr.Add(Button25)
        btnArr.Add(Button26)
        btnArr.Add(Button27)
        btnArr.Add(Button28)
        btnArr.Add(Button29)
        btnArr.Add(Button30)
        btnArr.Add(Button31)
        btnArr.Add(Button32)
        btnArr.Add(Button33)
        btnArr.Add(Button34)
        btnArr.Add(Button35)
        btnArr.Add(Button36)
        btnArr.Add(Button1)
        btnArr.Add(Button2)
        btnArr.Add(Button3)
        btnArr.Add(Button4)
        btnArr.Add(Button5)
        btnArr.Add(Button6)
        btnArr.Add(Button7)
        btnArr.Add(Button8)
        btnArr.Add(Button9)
        btnArr.Add(Button10)
        btnArr.Add(Button11)
        btnArr.Add(Button12)
        btnArr.Add(Button13)
        btnArr.Add(Button14)
        btnArr.Add(Button15)
        btnArr.Add(Button16)
        btnArr.Add(Button17)
        btnArr.Add(Button18)
        btnArr.Add(Button37)
        btnArr.Add(Button38)
        btnArr.Add(Button39)
        btnArr.Add(Button40)
        btnArr.Add(Button41)
        btnArr.Add(Button42)
        btnArr.Add(Button43)
        btnArr.Add(Button44)
        btnArr.Add(btnVFQ1)
        btnArr.Add(btnVFQ2)
        btnArr.Add(btnOFQ1)
        btnArr.Add(btnOFQ2)
        btnArr.Add(btnHFQ1)
        btnArr.Add(btnHFQ2)
        btnArr.Add(btnLAUX)
        btnArr.Add(btnRAUX)
        btnArr.Add(Button45)


        chkboxArr.Add(cbE1)
        chkboxArr.Add(cbE2)
        chkboxArr.Add(cbE3)
        chkboxArr.Add(cbE4)
        chkboxArr.Add(cbE5)
        chkboxArr.Add(cbE6)
        chkboxArr.Add(cbE7)
        chkboxArr.Add(cbE8)
        chkboxArr.Add(cbE9)
        chkboxArr.Add(cbC1)
        chkboxArr.Add(cbC2)
        chkboxArr.Add(cbC3)
        chkboxArr.Add(cbC4)
        chkboxArr.Add(cbC5)
        chkboxArr.Add(cbC6)
        chkboxArr.Add(cbC7)
        chkboxArr.Add(cbC8)
        chkboxArr.Add(cbC9)
        chkboxArr.Add(cbT1)
        chkboxArr.Add(cbT2)
        chkboxArr.Add(cbCLD)
        chkboxArr.Add(cbOILT)
        chkboxArr.Add(cbOILP)
        chkboxArr.Add(cbCDT)
        chkboxArr.Add(cbOAT)
        chkboxArr.Add(cbIAT)
        chkboxArr.Add(cbUSD)
        chkboxArr.Add(cbFF)
        chkboxArr.Add(cbHP)
        chkboxArr.Add(cbRPM)
        chkboxArr.Add(cbMAP)
        chkboxArr.Add(cbDIF)
        chkboxArr.Add(cbFP)
        chkboxArr.Add(cbAMP1)
        chkboxArr.Add(cbAMP2)
        chkboxArr.Add(cbLFL)
        chkboxArr.Add(cbRFL)
        chkboxArr.Add(cbBAT)
        chkboxArr.Add(cbBAT1)
        chkboxArr.Add(cbBAT2)
        chkboxArr.Add(cbITT)
        chkboxArr.Add(cbNG)
        chkboxArr.Add(cbNP)
        chkboxArr.Add(cbTORQ)
        chkboxArr.Add(cbVFQ1)
        chkboxArr.Add(cbVFQ2)
        chkboxArr.Add(cbOFQ1)
        chkboxArr.Add(cbOFQ2)
        chkboxArr.Add(cbHFQ1)
        chkboxArr.Add(cbHFQ2)
        chkboxArr.Add(cbLAUX)
        chkboxArr.Add(cbRAUX)
        chkboxArr.Add(cbMARK)

        ' axisArr holds only the 34 per-trace selectors for traces 18 to 51. The first 18 traces
        ' take their axis from the two group selectors in SetConfigAxis, and cbMARK has no axis
        ' selector.
        axisArr.Add(nT1Axis)
        axisArr.Add(nT2Axis)
        axisArr.Add(nCLDAxis)
        axisArr.Add(nOILTAxis)
        axisArr.Add(nOILPAxis)
        axisArr.Add(nCDTAxis)
        axisArr.Add(nOATAxis)
        axisArr.Add(nIATAxis)
        axisArr.Add(nUSDAxis)
        axisArr.Add(nFFAxis)
        axisArr.Add(nHPAxis)
        axisArr.Add(nRPMAxis)
        axisArr.Add(nMAPAxis)
        axisArr.Add(nDIFAxis)
        axisArr.Add(nFPAxis)
        axisArr.Add(nAMP1Axis)
        axisArr.Add(nAMP2Axis)
        axisArr.Add(nLFLAxis)
        axisArr.Add(nRFLAxis)
        axisArr.Add(nBATAxis)
        axisArr.Add(nBAT1Axis)
        axisArr.Add(nBAT2Axis)
        axisArr.Add(nITTAxis)
        axisArr.Add(nNGAxis)
        axisArr.Add(nNPAxis)
        axisArr.Add(nTORQAxis)
        axisArr.Add(nVFQ1Axis)
        axisArr.Add(nVFQ2Axis)
        axisArr.Add(nOFQ1Axis)
        axisArr.Add(nOFQ2Axis)
        axisArr.Add(nHFQ1Axis)
        axisArr.Add(nHFQ2Axis)
        axisArr.Add(nLAUXAxis)
        axisArr.Add(nRAUXAxis)
        ' These three calls need the lists above to be complete, because each writes into the
        ' config array by list position.
        SetConfigColor()
        SetConfigChecked()
        SetConfigAxis()
    End Sub

    ''' <summary>
    ''' Stores each button's list position in its Tag and copies its BackColor into the matching
    ''' trace config, choosing S_TraceCfg or T_TraceCfg by IsTwin. Members are reached by late
    ''' binding on Object, so every list entry must expose Tag and BackColor.
    ''' </summary>
    Private Sub SetConfigColor()
        Dim i As Integer
        Dim obj As Object
        i = 0
        For Each obj In btnArr
            obj.tag = i
            If RawData1.IsTwin = False Then
                S_TraceCfg(i).bColor = obj.backcolor
            Else
                T_TraceCfg(i).bColor = obj.backcolor
            End If
            i = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Follows the SetConfigColor pattern for checkboxes: Tag gets the trace index, and the checked
    ''' state is copied into the active config array.
    ''' </summary>
    Private Sub SetConfigChecked()
        Dim i As Integer
        Dim obj As Object
        i = 0
        For Each obj In chkboxArr
            obj.tag = i
            If RawData1.IsTwin = False Then
                S_TraceCfg(i).checked = obj.checked
            Else
                T_TraceCfg(i).checked = obj.checked
            End If
            i = i + 1
        Next
    End Sub


    ''' <summary>
    ''' Assigns each trace its Y axis number. In both modes the first nine traces share one group
    ''' selector and the next nine share another. Later traces read individual selectors from the
    ''' axis lists, and each selector's Tag is set to the trace index it controls.
    ''' </summary>
    Private Sub SetConfigAxis()
        Dim i As Integer
        Dim obj As Object
        Dim j As Integer
        If RawData1.IsTwin = False Then
            For i = 0 To 8
                S_TraceCfg(i).axis_num = Convert.ToInt32(sEGTAxis.Value)
            Next
            For i = 9 To 17
                S_TraceCfg(i).axis_num = Convert.ToInt32(sCHTAxis.Value)
            Next
            i = 18
            ' Starts at 18, so with 34 entries in axisArr the loop fills traces 18 to 51.
            For Each obj In axisArr
                obj.tag = i
                S_TraceCfg(i).axis_num = obj.value
                i = i + 1
            Next
        Else

            For i = 0 To 8
                T_TraceCfg(i).axis_num = Convert.ToInt32(lEGTAxis.Value)
            Next
            For i = 9 To 17
                T_TraceCfg(i).axis_num = Convert.ToInt32(lCHTAxis.Value)
            Next
            i = 18
            ' i carries on past the left-side list; axisArrL is not built in this file, and its
            ' length decides where the following group entries land.
            For Each obj In axisArrL
                T_TraceCfg(i).axis_num = obj.value
                obj.tag = i
                i = i + 1
            Next
            ' j only counts nine passes; the index written is i, which keeps rising. If axisArrL
            ' holds 24 selectors, i is 42 here, so the rEGTAxis group fills 42 to 50 and the
            ' rCHTAxis group fills 51 to 59.
            For j = 42 To 50
                T_TraceCfg(i).axis_num = Convert.ToInt32(rEGTAxis.Value)
                i = i + 1
            Next
            For j = 51 To 59
                T_TraceCfg(i).axis_num = Convert.ToInt32(rCHTAxis.Value)
                i = i + 1
            Next
            ' i is set to 60 outright, not carried on, so the axisArrR entries start at trace 60
            ' whatever the left list's length.
            i = 60
            For Each obj In axisArrR
                T_TraceCfg(i).axis_num = obj.value
                obj.tag = i
                i = i + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Picks the line width from the active mode's selector, the same choice loadOption makes.
    ''' </summary>
    Private Sub SetLineWidth()
        If RawData1.IsTwin = False Then
            line_width = Convert.ToInt32(sLineWidth.Value)
        Else
            line_width = Convert.ToInt32(tLineWidth.Value)
        End If
    End Sub

End Class
End Namespace
