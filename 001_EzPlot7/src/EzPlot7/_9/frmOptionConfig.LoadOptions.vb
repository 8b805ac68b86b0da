' Prepares the trace-configuration dialog for either a single or a twin data set, chosen by
' RawData1.isTwin. loadOption optionally reads saved preferences and enables only the active
' mode's panels. It gathers the color buttons, check boxes and axis spinners into ArrayLists in a
' fixed trace order, then copies each control's color, checked state and axis number into
' S_TraceCfg or T_TraceCfg at the same index. Traces whose RawData1 entry does not exist are then
' disabled, the axis ranges are set, and each of the four Axis entries is shown only if an
' enabled, checked trace uses it. One index is shared by btnArr, chkboxArr, the axis lists, the
' trace arrays and RawData1, so every list's order must match the trace order.
#Region "Imports statements"

Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Data
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Imports System.Threading.Thread
Imports GALDALOR.Instruments
Imports System.Web
Imports System.Web.Security

#End Region

Namespace EzPlot7._9
Partial Public Class frmOptionConfig

    Inherits System.Windows.Forms.Form
#Region "Load Config"

    ''' <summary>
    ''' The order of steps matters. The arrays and TraceCfg fields are filled before EnabledTraceCfg
    ''' and CheckYAxisVisible read them. The panel enabling runs before EnabledTraceCfg, so check
    ''' boxes without data end up disabled instead of being switched back on by the panel loop.
    ''' </summary>
    Public Sub loadOption()

        ' Preferences are read only when the file sits beside the executable, and this happens
        ' before any control is read below; with no file, the steps below start from the controls'
        ' current state.
        If (IO.File.Exists(Application.StartupPath & "\EzTrends.xml")) Then
            LoadPrefs()
        End If

        If Not RawData1.isTwin Then
            EnabledTwinControls(False)
            EnabledSingleControls(True)
            Call loadSingleControls()
            ' This is the same selection as SetLineWidth. Convert.ToInt32 rounds a fractional
            ' value to the nearest integer with ties to even, so 2.5 becomes 2.
            line_width = Convert.ToInt32(sLineWidth.Value)
            EnabledTraceCfg(S_TraceCfg)

        Else
            EnabledSingleControls(False)
            EnabledTwinControls(True)
            Call loadTwinControls()
            line_width = Convert.ToInt32(tLineWidth.Value)
            EnabledTraceCfg(T_TraceCfg)

        End If

        'load max/min axis value
        SetAxisMaxMin()

        'check visible of Yaxis
        CheckYAxisVisible()
    End Sub
#End Region

#Region "Check YAxis visible"
    ''' <summary>
    ''' Hides Axis(0) through Axis(3) first, then turns on only those referenced by a trace that is
    ''' both checked and enabled, so an axis with no live trace stays hidden.
    ''' </summary>
    Private Sub CheckYAxisVisible()
        Dim a As Integer 'FOR loop
        For a = 0 To 3
            Axis(a).visible = False
        Next
        If Not RawData1.isTwin Then

            ' Single mode scans trace indices 0 to 55. Index 56, which holds cbMARK in
            ' loadSingleControls, is not scanned here and gets no axis number from SetConfigAxis.
            For a = 0 To 55
                If S_TraceCfg(a).checked And S_TraceCfg(a).enabled Then

                    ' axis_num is 1-based, so a trace set to axis 3 makes Axis(2) visible; several
                    ' traces on one axis just set the same flag again.
                    Axis(S_TraceCfg(a).axis_num - 1).visible = True
                End If
            Next

        Else

            ' Twin mode scans 89 trace entries, indices 0 to 88.
            For a = 0 To 88
                If T_TraceCfg(a).checked And T_TraceCfg(a).enabled Then

                    Axis(T_TraceCfg(a).axis_num - 1).visible = True
                End If
            Next
        End If

    End Sub

#End Region

#Region "Enabled / Disabled Control"

    ''' <summary>
    ''' Only direct children of Panel1 and Panel2 are set here; controls nested inside a child
    ''' container follow that container's Enabled state.
    ''' </summary>
    Private Sub EnabledSingleControls(ByVal flg As Boolean)

        Dim MyControl As Control
        For Each MyControl In Panel1.Controls
            MyControl.Enabled = flg
        Next
        For Each MyControl In Panel2.Controls
            MyControl.Enabled = flg
        Next

        sLineWidth.Enabled = flg
        btnClrAll.Enabled = flg
    End Sub


    ''' <summary>
    ''' Twin counterpart of EnabledSingleControls, covering seven panels plus the twin line-width
    ''' control and its clear-all button.
    ''' </summary>
    Private Sub EnabledTwinControls(ByVal flg As Boolean)
        Dim MyControl As Control
        For Each MyControl In Panel5.Controls
            MyControl.Enabled = flg
        Next
        For Each MyControl In Panel6.Controls
            MyControl.Enabled = flg
        Next
        For Each MyControl In Panel11.Controls
            MyControl.Enabled = flg
        Next
        For Each MyControl In Panel7.Controls
            MyControl.Enabled = flg
        Next

        For Each MyControl In Panel8.Controls
            MyControl.Enabled = flg
        Next

        For Each MyControl In Panel9.Controls
            MyControl.Enabled = flg
        Next

        For Each MyControl In Panel10.Controls
            MyControl.Enabled = flg
        Next

        tLineWidth.Enabled = flg
        btnClearAllT.Enabled = flg

    End Sub

    ''' <summary>
    ''' Requires chkboxArr to be filled already. A trace and its check box are enabled only when the
    ''' matching RawData1 entry exists, so checked traces with no data are left out of
    ''' CheckYAxisVisible.
    ''' </summary>
    Private Sub EnabledTraceCfg(ByRef trace_cfg() As TraceCfg)
        Dim i As Integer = 0
        Dim chk As Object
        Dim current_data As DrawData.data_struct

        ' Position i in chkboxArr must be the same trace as RawData1(i) and trace_cfg(i). chk is
        ' late-bound, so its enabled property is resolved at run time.
        For Each chk In chkboxArr
            current_data = RawData1(i)
            If current_data.exist Then
                trace_cfg(i).enabled = True
                chk.enabled = True
            Else
                trace_cfg(i).enabled = False
                chk.enabled = False
            End If
            i += 1
        Next

    End Sub

#End Region


#Region "Default Axis"

#Region "SINGLE CONTROLS"

    ''' <summary>
    ''' Writes both the text boxes and Axis(axis_idx) so they agree; an index outside 0 to 3 changes
    ''' nothing.
    ''' </summary>
    Private Sub DefaultAxis(ByVal axis_idx As Integer)
        Select Case axis_idx
            Case 0 'EGT    
                ' Str reserves a leading sign position, so the box shows " 2700" with a space and
                ' " 0" for zero.
                txtMax1.Text = Str(2700)
                txtMin1.Text = Str(500)
                Axis(0).max = 2700
                Axis(0).min = 500
                Axis(0).isDecimal = False
            Case 1 'TORQ  
                txtMax2.Text = Str(800)
                txtMin2.Text = Str(500)
                Axis(1).max = 800
                Axis(1).min = 500
                Axis(1).isDecimal = False
            Case 2 'CHT 'NG 'UP     
                txtMax3.Text = Str(100)
                txtMin3.Text = Str(0)
                Axis(2).max = 100
                Axis(2).min = 0
                Axis(2).isDecimal = False
            Case 3 'OILP AMP OAT
                ' Written as a literal to show one decimal place, matching isDecimal True for this
                ' axis.
                txtMax4.Text = "50.0"
                txtMin4.Text = Str(0)
                Axis(3).max = 50
                Axis(3).min = 0
                Axis(3).isDecimal = True
        End Select

    End Sub
#End Region

#End Region

#Region "Configure colors"

    ''' <summary>
    ''' Rebuilds all three lists on each call, so loading again does not append duplicates.
    ''' </summary>
    Private Sub loadSingleControls()
        btnArr = New ArrayList
        chkboxArr = New ArrayList
        axisArr = New ArrayList

        Dim i As Integer = 0 'FOR loop
        ' The 57 buttons take indices 0 to 56 in the order they are added. These must match the 57
        ' check boxes below one for one, because SetConfigColor and SetConfigChecked write the
        ' same trace index.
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
        btnArr.Add(btnFF2)
        btnArr.Add(btnUSD2)
        btnArr.Add(btnHYD1)
        btnArr.Add(btnHYD2)
        btnArr.Add(btnMark)
        '-----Launch Checkbox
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
        chkboxArr.Add(cbLFL)    'add FUEL LEVEL DATA, 030210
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
        chkboxArr.Add(cbFF2)
        chkboxArr.Add(cbUSD2)
        chkboxArr.Add(cbHYD1)
        chkboxArr.Add(cbHYD2)
        chkboxArr.Add(cbMARK)

        '-----Launch Axis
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
        axisArr.Add(nLFLAxis)   'add FUEL LEVEL DATA, 030210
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
        axisArr.Add(nFF2Axis)
        axisArr.Add(nUSD2Axis)
        axisArr.Add(nHYD1Axis)
        axisArr.Add(nHYD2Axis)

        '-----Setup Color
        SetConfigColor()
        '-----Setup Checkbox
        SetConfigChecked()
        '-----Setup Axis
        SetConfigAxis()
    End Sub
    ''' <summary>
    ''' Tag receives the list index, which is the same index as the trace entry. The button's
    ''' current BackColor becomes that trace's bColor.
    ''' </summary>
    Private Sub SetConfigColor()
        Dim i As Integer = 0
        Dim btn As Object
        For Each btn In btnArr
            btn.tag = i
            If Not RawData1.isTwin Then
                S_TraceCfg(i).bColor = btn.backcolor
            Else
                T_TraceCfg(i).bColor = btn.backcolor
            End If
            i += 1
        Next
    End Sub
    ''' <summary>
    ''' Same index scheme as SetConfigColor. Each check box's current state is copied into the
    ''' trace's checked flag, which CheckYAxisVisible later reads.
    ''' </summary>
    Private Sub SetConfigChecked()
        Dim i As Integer = 0
        Dim chk As Object
        For Each chk In chkboxArr
            chk.tag = i
            If Not RawData1.isTwin Then
                S_TraceCfg(i).checked = chk.checked
            Else
                T_TraceCfg(i).checked = chk.checked
            End If
            i += 1
        Next
    End Sub
    ''' <summary>
    ''' Assigns 1-based axis numbers: fixed groups take one spinner each, and the remaining traces
    ''' take their own spinner in list order. axis is late-bound, so axis.value is converted at run
    ''' time.
    ''' </summary>
    Private Sub SetConfigAxis()
        Dim i As Integer
        Dim axis As Object
        Dim temp As Integer
        If Not RawData1.isTwin Then

            ' All nine traces 0 to 8 share sEGTAxis, and traces 9 to 17 share sCHTAxis.
            For i = 0 To 8
                S_TraceCfg(i).axis_num = Convert.ToInt32(sEGTAxis.Value)
            Next
            For i = 9 To 17
                S_TraceCfg(i).axis_num = Convert.ToInt32(sCHTAxis.Value)
            Next
            ' axisArr starts at trace 18, right after the two shared groups, and each spinner's
            ' Tag gets its trace index.
            i = 18
            For Each axis In axisArr
                axis.tag = i
                S_TraceCfg(i).axis_num = axis.value
                i += 1
            Next

        Else
            '---Launch Left Color
            For i = 0 To 8
                T_TraceCfg(i).axis_num = Convert.ToInt32(lEGTAxis.Value)
            Next
            For i = 9 To 17
                T_TraceCfg(i).axis_num = Convert.ToInt32(lCHTAxis.Value)
            Next
            i = 18
            ' i keeps running after this loop. The right-side groups below start wherever it
            ' stops, which is 42 only if axisArrL holds 24 controls.
            For Each axis In axisArrL
                T_TraceCfg(i).axis_num = axis.value
                axis.tag = i
                i += 1
            Next
            '---Launch Right Color
            For temp = 42 To 50
                T_TraceCfg(i).axis_num = Convert.ToInt32(rEGTAxis.Value)
                i += 1
            Next
            For temp = 51 To 59
                T_TraceCfg(i).axis_num = Convert.ToInt32(rCHTAxis.Value)
                i += 1
            Next
            ' i is reset to 60 whatever the loops above left it at, so axisArrR always starts at
            ' trace 60.
            i = 60
            For Each axis In axisArrR
                T_TraceCfg(i).axis_num = axis.value
                axis.tag = i
                i += 1
            Next

        End If

    End Sub
#End Region

#Region "Line Width"
    ''' <summary>
    ''' Reads the width from the active mode's spinner. Ties round to even, as at the same step in
    ''' loadOption.
    ''' </summary>
    Private Sub SetLineWidth()
        If Not RawData1.isTwin Then
            line_width = Convert.ToInt32(sLineWidth.Value)
        Else
            line_width = Convert.ToInt32(tLineWidth.Value)
        End If
    End Sub
#End Region

End Class 'frmOptionConfig
End Namespace
