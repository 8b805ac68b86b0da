' Provides the code behind the trace options dialog: it builds lists of trace color buttons, trace
' checkboxes and axis selectors, runs select and clear actions over index ranges of trace
' settings, lets a button's color be picked, and applies Y-axis limits. loadTwinControls fills
' btnArr, chkboxArr, axisArrL and axisArrR before the SetConfig calls run, and btnOK_Click makes
' those same three calls again before it replots. Checkboxes are matched to T_TraceCfg or
' S_TraceCfg entries through each checkbox's Tag, and entries that are not enabled are skipped.
' The four Y-axis reset buttons stay disabled until the min/max text changes or differs from fixed
' value pairs.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CommBase
Namespace EzPlot7._9
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

  ''' <summary>
  ''' Builds the lists used for the twin-trace tab and then runs SetConfigColor, SetConfigChecked
  ''' and SetConfigAxis, the same three calls btnOK_Click makes. The lists are filled first, so
  ''' those calls run only after every list holds its controls.
  ''' </summary>
  Private Sub loadTwinControls()

    Dim i As Integer
    '-------------------------------------------------------------------
    'Analog Trace Color combo button table
    '-------------------------------------------------------------------
    btnArr = New ArrayList


    '-------------------------------------------------------------------
    'Analog Trace Checkbox table
    '-------------------------------------------------------------------

    chkboxArr = New ArrayList
    ' The two axis lists differ in length: axisArrL holds 24 controls, while axisArrR holds 29
    ' because it adds the shared TBAT, TOAT, TBAT2, AMP and AMP2 selectors after the right-side
    ' ones.
    axisArrL = New ArrayList
    axisArrR = New ArrayList

    i = 0

    btnArr.Add(Button98)
    btnArr.Add(Button97)
    btnArr.Add(Button96)
    btnArr.Add(Button95)
    btnArr.Add(Button94)
    btnArr.Add(Button93)
    btnArr.Add(btnLE7)
    btnArr.Add(btnLE8)
    btnArr.Add(btnLE9)
    btnArr.Add(Button89)
    btnArr.Add(Button88)
    btnArr.Add(Button87)
    btnArr.Add(Button86)
    btnArr.Add(Button85)
    btnArr.Add(Button84)
    btnArr.Add(btnLC7)
    btnArr.Add(btnLC8)
    btnArr.Add(btnLC9)
    btnArr.Add(Button126)
    btnArr.Add(Button125)
    btnArr.Add(Button124)
    btnArr.Add(Button123)
    btnArr.Add(Button122)
    btnArr.Add(Button121)
    btnArr.Add(Button120)
    btnArr.Add(Button119)
    btnArr.Add(Button118)
    btnArr.Add(Button117)
    btnArr.Add(btnLFF2)
    btnArr.Add(btnTLFL)
    btnArr.Add(btnLFL2)
    btnArr.Add(btnLFL3)
    btnArr.Add(btnLOILP)
    btnArr.Add(btnLIAT)
    btnArr.Add(btnLFP)
    btnArr.Add(btnLHP)
    btnArr.Add(btnLNG)
    btnArr.Add(btnLNP)
    btnArr.Add(btnLTRQ)
    btnArr.Add(btnLITT)
    btnArr.Add(btnLHYD)
    btnArr.Add(btnLHYD2)
    btnArr.Add(Button104)
    btnArr.Add(Button103)
    btnArr.Add(Button102)
    btnArr.Add(Button101)
    btnArr.Add(Button100)
    btnArr.Add(Button99)
    btnArr.Add(btnRE7)
    btnArr.Add(btnRE8)
    btnArr.Add(btnRE9)
    btnArr.Add(Button92)
    btnArr.Add(Button91)
    btnArr.Add(Button90)
    btnArr.Add(Button83)
    btnArr.Add(Button80)
    btnArr.Add(Button79)
    btnArr.Add(btnRC7)
    btnArr.Add(btnRC8)
    btnArr.Add(btnRC9)
    btnArr.Add(Button116)
    btnArr.Add(Button115)
    btnArr.Add(Button114)
    btnArr.Add(Button113)
    btnArr.Add(Button112)
    btnArr.Add(Button111)
    btnArr.Add(Button110)
    btnArr.Add(Button109)
    btnArr.Add(Button108)
    btnArr.Add(Button107)
    btnArr.Add(btnRFF2)
    btnArr.Add(btnTRFL)
    btnArr.Add(btnRFL2)
    btnArr.Add(btnRFL3)
    btnArr.Add(btnROILP)
    btnArr.Add(btnRIAT)
    btnArr.Add(btnRFP)
    btnArr.Add(btnRHP)
    btnArr.Add(btnRNG)
    btnArr.Add(btnRNP)
    btnArr.Add(btnRTRQ)
    btnArr.Add(btnRITT)
    btnArr.Add(btnRHYD)
    btnArr.Add(btnRHYD2)
    btnArr.Add(Button106)
    btnArr.Add(Button105)
    btnArr.Add(btnTBAT2)
    btnArr.Add(btnAMP)
    btnArr.Add(btnTAMP2)
    btnArr.Add(Button46)

    ' Adds the 90 trace checkboxes. SelectClearCheckBoxes uses each box's Tag, not its position
    ' here, to find its T_TraceCfg entry, so the ranges its callers pass refer to Tag values.
    chkboxArr.Add(cbLE1)
    chkboxArr.Add(cbLE2)
    chkboxArr.Add(cbLE3)
    chkboxArr.Add(cbLE4)
    chkboxArr.Add(cbLE5)
    chkboxArr.Add(cbLE6)
    chkboxArr.Add(cbLE7)
    chkboxArr.Add(cbLE8)
    chkboxArr.Add(cbLE9)
    chkboxArr.Add(cbLC1)
    chkboxArr.Add(cbLC2)
    chkboxArr.Add(cbLC3)
    chkboxArr.Add(cbLC4)
    chkboxArr.Add(cbLC5)
    chkboxArr.Add(cbLC6)
    chkboxArr.Add(cbLC7)
    chkboxArr.Add(cbLC8)
    chkboxArr.Add(cbLC9)
    chkboxArr.Add(cbLT1)
    chkboxArr.Add(cbLT2)
    chkboxArr.Add(cbLCLD)
    chkboxArr.Add(cbLOILT)
    chkboxArr.Add(cbLCDT)
    chkboxArr.Add(cbLFF)
    chkboxArr.Add(cbLMAP)
    chkboxArr.Add(cbLRPM)
    chkboxArr.Add(cbLDIF)
    chkboxArr.Add(cbLUSD)
    chkboxArr.Add(cbLFF2)
    chkboxArr.Add(cbTLFL)
    chkboxArr.Add(cbLFL2)
    chkboxArr.Add(cbLFL3)
    chkboxArr.Add(cbLOILP)
    chkboxArr.Add(cbLIAT)
    chkboxArr.Add(cbLFP)
    chkboxArr.Add(cbLHP)
    chkboxArr.Add(cbLNG)
    chkboxArr.Add(cbLNP)
    chkboxArr.Add(cbLTRQ)
    chkboxArr.Add(cbLITT)
    chkboxArr.Add(cbLHYD)
    chkboxArr.Add(cbLHYD2)
    chkboxArr.Add(cbRE1)
    chkboxArr.Add(cbRE2)
    chkboxArr.Add(cbRE3)
    chkboxArr.Add(cbRE4)
    chkboxArr.Add(cbRE5)
    chkboxArr.Add(cbRE6)
    chkboxArr.Add(cbRE7)
    chkboxArr.Add(cbRE8)
    chkboxArr.Add(cbRE9)
    chkboxArr.Add(cbRC1)
    chkboxArr.Add(cbRC2)
    chkboxArr.Add(cbRC3)
    chkboxArr.Add(cbRC4)
    chkboxArr.Add(cbRC5)
    chkboxArr.Add(cbRC6)
    chkboxArr.Add(cbRC7)
    chkboxArr.Add(cbRC8)
    chkboxArr.Add(cbRC9)
    chkboxArr.Add(cbRT1)
    chkboxArr.Add(cbRT2)
    chkboxArr.Add(cbRCLD)
    chkboxArr.Add(cbROILT)
    chkboxArr.Add(cbRCDT)
    chkboxArr.Add(cbRFF)
    chkboxArr.Add(cbRMAP)
    chkboxArr.Add(cbRRPM)
    chkboxArr.Add(cbRDIF)
    chkboxArr.Add(cbRUSD)
    chkboxArr.Add(cbRFF2)
    chkboxArr.Add(cbTRFL)
    chkboxArr.Add(cbRFL2)
    chkboxArr.Add(cbRFL3)
    chkboxArr.Add(cbROILP)
    chkboxArr.Add(cbRIAT)
    chkboxArr.Add(cbRFP)
    chkboxArr.Add(cbRHP)
    chkboxArr.Add(cbRNG)
    chkboxArr.Add(cbRNP)
    chkboxArr.Add(cbRTRQ)
    chkboxArr.Add(cbRITT)
    chkboxArr.Add(cbRHYD)
    chkboxArr.Add(cbRHYD2)
    chkboxArr.Add(cbTBAT)
    chkboxArr.Add(cbTOAT)
    chkboxArr.Add(cbTBAT2)
    chkboxArr.Add(cbAMP)
    chkboxArr.Add(cbTAMP2)
    chkboxArr.Add(cbTMARK)

    axisArrL.Add(nLT1Axis)
    axisArrL.Add(nLT2Axis)
    axisArrL.Add(nLCLDAxis)
    axisArrL.Add(nLOILTAxis)
    axisArrL.Add(nLCDTAxis)
    axisArrL.Add(nLFFAxis)
    axisArrL.Add(nLMAPAxis)
    axisArrL.Add(nLRPMAxis)
    axisArrL.Add(nLDIFAxis)
    axisArrL.Add(nLUSDAxis)
    axisArrL.Add(nLFF2Axis)
    axisArrL.Add(nTLFLAxis)
    axisArrL.Add(nLFL2Axis)
    axisArrL.Add(nLFL3Axis)
    axisArrL.Add(nLOILPAxis)
    axisArrL.Add(nLIATAxis)
    axisArrL.Add(nLFPAxis)
    axisArrL.Add(nLHPAxis)
    axisArrL.Add(nLNGAxis)
    axisArrL.Add(nLNPAxis)
    axisArrL.Add(nLTRQAxis)
    axisArrL.Add(nLITTAxis)
    axisArrL.Add(nLHYDAxis)
    axisArrL.Add(nLHYD2Axis)


    axisArrR.Add(nRT1Axis)
    axisArrR.Add(nRT2Axis)
    axisArrR.Add(nRCLDAxis)
    axisArrR.Add(nROILTAxis)
    axisArrR.Add(nRCDTAxis)
    axisArrR.Add(nRFFAxis)
    axisArrR.Add(nRMAPAxis)
    axisArrR.Add(nRRPMAxis)
    axisArrR.Add(nRDIFAxis)
    axisArrR.Add(nRUSDAxis)
    axisArrR.Add(nRFF2Axis)
    axisArrR.Add(nTRFLAxis)
    axisArrR.Add(nRFL2Axis)
    axisArrR.Add(nRFL3Axis)
    axisArrR.Add(nROILPAxis)
    axisArrR.Add(nRIATAxis)
    axisArrR.Add(nRFPAxis)
    axisArrR.Add(nRHPAxis)
    axisArrR.Add(nRNGAxis)
    axisArrR.Add(nRNPAxis)
    axisArrR.Add(nRTRQAxis)
    axisArrR.Add(nRITTAxis)
    axisArrR.Add(nRHYDAxis)
    axisArrR.Add(nRHYD2Axis)
    axisArrR.Add(nTBATAxis)
    axisArrR.Add(nTOATAxis)
    axisArrR.Add(nTBAT2Axis)
    axisArrR.Add(nAMPAxis)
    axisArrR.Add(nAMP2Axis)

    ' Runs after all four lists are complete.
    SetConfigColor()
    SetConfigChecked()
    SetConfigAxis()

  End Sub

  ''' <summary>
  ''' Each reset button passes its zero-based axis number, so btnReset1 through btnReset4 map to
  ''' DefaultAxis(0) through DefaultAxis(3).
  ''' </summary>
  Private Sub btnRest1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset1.Click
    DefaultAxis(0)
  End Sub

  Private Sub btnReset2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset2.Click
    DefaultAxis(1)
  End Sub

  Private Sub btnReset3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset3.Click
    DefaultAxis(2)
  End Sub

  Private Sub btnReset4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset4.Click
    DefaultAxis(3)
  End Sub

  ''' <summary>
  ''' Applies the dialog's settings in a fixed order: colors, checked state, axis assignment, line
  ''' width, axis limits and Y-axis visibility are all set before the graph is replotted. The wait
  ''' cursor covers that work. SavePrefs runs after the dialog is hidden.
  ''' </summary>
  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Me.Cursor = Cursors.WaitCursor
    SetConfigColor()
    SetConfigChecked()
    SetConfigAxis()
    SetLineWidth()
    SetAxisMaxMin()
    CheckYAxisVisible()
    OptionGraph1.ReplotAfterConfig()
    Me.Cursor = Cursors.Default
    Me.Hide()
    SavePrefs()
    ' A twin recording applies the twin line-width control to both the left and right plots. A
    ' single recording applies the single line-width control to Graph1 only.
    If RawData1.isTwin Then
      UpdateLineWeight(Graph1.AxiPlotX1, CInt(tLineWidth.Value))
      UpdateLineWeight(RightGraph1.AxiPlotX1, CInt(tLineWidth.Value))
    Else
      UpdateLineWeight(Graph1.AxiPlotX1, CInt(sLineWidth.Value))
    End If
  End Sub

  ''' <summary>
  ''' Applies the limits for each of the four Y axes, indices 0 through 3, each read from its own
  ''' max/min text pair.
  ''' </summary>
  Private Sub SetAxisMaxMin()
    Dim axis_idx As Integer
    '----------------------------------------------------------------------------------------
    For axis_idx = 0 To 3
      SetEachAxis(axis_idx)
    Next
  End Sub

  ''' <summary>
  ''' Copies one axis's max/min text into Axis(axis_idx) and marks whether that axis shows decimals.
  ''' SetAxisMaxMin calls it with 0 through 3, and each Case reads its own pair of text boxes.
  ''' </summary>
  Private Sub SetEachAxis(ByVal axis_idx As Integer)
    Dim max As String
    Dim min As String

      Select Case axis_idx
        Case 0
          ' Val reads only the leading number, so "12abc" gives 12 and text with no number, such
          ' as "abc", gives 0. No error is raised.
          Axis(axis_idx).max = Val(txtMax1.Text)
          Axis(axis_idx).min = Val(txtMin1.Text)
          max = txtMax1.Text
          min = txtMin1.Text
        Case 1
          Axis(axis_idx).max = Val(txtMax2.Text)
          Axis(axis_idx).min = Val(txtMin2.Text)
          max = txtMax2.Text
          min = txtMin2.Text
        Case 2
          Axis(axis_idx).max = Val(txtMax3.Text)
          Axis(axis_idx).min = Val(txtMin3.Text)
          max = txtMax3.Text
          min = txtMin3.Text
        Case 3
          Axis(axis_idx).max = Val(txtMax4.Text)
          Axis(axis_idx).min = Val(txtMin4.Text)
          max = txtMax4.Text
          min = txtMin4.Text
      End Select

    ' The decimal flag comes from the raw text, not the parsed value. With max "100.5" and min
    ' "0", isDecimal is True. With "100" and "0" it is False, and "100." also counts as decimal.
    If max.IndexOf(".") <> -1 Or min.IndexOf(".") <> -1 Then
      Axis(axis_idx).isDecimal = True
    Else
      Axis(axis_idx).isDecimal = False
    End If
  End Sub

  Private Sub btnClearAllT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAllT.Click
    ' The range 0 to 89 covers all 90 Tag values used by the twin-tab checkboxes.
    SelectClearCheckBoxes(T_TraceCfg, 0, 89, False)
  End Sub

  Private Sub btnTSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTSelAll.Click
    SelectClearCheckBoxes(T_TraceCfg, 0, 89, True)
  End Sub

  ''' <summary>
  ''' One handler serves every color button. With Option Strict Off, sender's BackColor is read and
  ''' written through late binding, so any sender without a BackColor property fails at run time.
  ''' The chosen color is kept only as the button's BackColor.
  ''' </summary>
  Private Sub ChangeButtonsColor(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click, Button20.Click, Button21.Click, Button22.Click, Button23.Click, Button24.Click, Button25.Click, Button26.Click, Button27.Click, Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click, Button18.Click, Button37.Click, Button38.Click, Button39.Click, Button40.Click, Button41.Click, Button42.Click, Button43.Click, Button44.Click, Button28.Click, Button29.Click, Button30.Click, Button31.Click, Button32.Click, Button33.Click, Button34.Click, Button35.Click, Button36.Click, Button84.Click, Button85.Click, Button86.Click, Button87.Click, Button88.Click, Button89.Click, Button93.Click, Button94.Click, Button95.Click, Button96.Click, Button97.Click, Button98.Click, Button79.Click, Button80.Click, Button83.Click, Button90.Click, Button91.Click, Button92.Click, Button99.Click, Button100.Click, Button101.Click, Button102.Click, Button103.Click, Button104.Click, Button105.Click, Button106.Click, Button108.Click, Button109.Click, Button110.Click, Button111.Click, Button114.Click, Button115.Click, Button116.Click, Button117.Click, Button118.Click, Button119.Click, Button120.Click, Button121.Click, Button122.Click, Button123.Click, Button124.Click, Button125.Click, Button126.Click, Button113.Click, Button112.Click, Button46.Click, Button107.Click, btnVFQ1.Click, btnOFQ1.Click, btnOFQ2.Click, btnHFQ1.Click, btnHFQ2.Click, btnVFQ2.Click, btnMark.Click

    Dim cd As ColorDialog
    cd = New ColorDialog()
    ' With AllowFullOpen off, the custom-color section of the dialog cannot be opened, so the
    ' choice stays within the basic palette.
    cd.AllowFullOpen = False
    cd.ShowHelp = False
    cd.Color = sender.BackColor

    ' If the dialog is cancelled, the button keeps its previous color.
    If cd.ShowDialog() = DialogResult.OK Then
      sender.BackColor = cd.Color
    End If
  End Sub

  Private Sub btnSEGTSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSEGTSel.Click
    ' The single-tab settings split into Tag range 0 to 17 and range 18 to 56. The all-select and
    ' all-clear buttons cover 0 to 56, which is 57 entries.
    SelectClearCheckBoxes(S_TraceCfg, 0, 17, True)
  End Sub

  Private Sub btnSEGTClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSEGTClear.Click
    SelectClearCheckBoxes(S_TraceCfg, 0, 17, False)
  End Sub

  Private Sub btnSOSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOSel.Click
    SelectClearCheckBoxes(S_TraceCfg, 18, 56, True)
  End Sub

  Private Sub btnSOClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOClear.Click
    SelectClearCheckBoxes(S_TraceCfg, 18, 56, False)
  End Sub

  Private Sub btnClrAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClrAll.Click
    SelectClearCheckBoxes(S_TraceCfg, 0, 56, False)
  End Sub

  Private Sub btnSSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSSelAll.Click
    SelectClearCheckBoxes(S_TraceCfg, 0, 56, True)
  End Sub

  Private Sub btnTLSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTLSel.Click
    SelectClearCheckBoxes(T_TraceCfg, 0, 17, True)
  End Sub

  Private Sub btnTLClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTLClear.Click
    SelectClearCheckBoxes(T_TraceCfg, 0, 17, False)
  End Sub

  Private Sub btnTRSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTRSel.Click
    ' Tags 42 to 59 are the right-side E and C row (18 entries), matching the left side's 0 to 17
    ' shifted by 42.
    SelectClearCheckBoxes(T_TraceCfg, 42, 59, True)
  End Sub

  Private Sub btnTRClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTRClear.Click
    SelectClearCheckBoxes(T_TraceCfg, 42, 59, False)
  End Sub

  Private Sub btTOSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTOSel.Click
    ' The "other" traces sit in two blocks on either side of the right E and C range, so two calls
    ' are needed: 18 to 41 on the left and 60 to 89 on the right and shared.
    SelectClearCheckBoxes(T_TraceCfg, 18, 41, True)
    SelectClearCheckBoxes(T_TraceCfg, 60, 89, True)
  End Sub

  Private Sub btnTOClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTOClear.Click
    SelectClearCheckBoxes(T_TraceCfg, 18, 41, False)
    SelectClearCheckBoxes(T_TraceCfg, 60, 89, False)
  End Sub

  ''' <summary>
  ''' Walks every checkbox in chkboxArr and uses its Tag as the index into trace_cfg. Both bounds
  ''' are inclusive, so (42, 59) touches 18 entries. For each index in range, the checkbox and the
  ''' config entry's checked flag are set together, which keeps them in step.
  ''' </summary>
  Private Sub SelectClearCheckBoxes(ByRef trace_cfg() As TraceCfg, ByVal l_idx As Integer, ByVal u_idx As Integer, ByVal beChecked As Boolean)
    Dim analogBtn As Object
    Dim i As Integer
    For Each analogBtn In chkboxArr
      ' The Tag is converted to Integer implicitly. A Tag that cannot convert raises an exception,
      ' and a Tag outside trace_cfg's bounds fails when the entry is read.
      i = analogBtn.tag
      If i >= l_idx And i <= u_idx Then
        ' Entries whose trace is not enabled keep their current checkbox state and config value.
        If trace_cfg(i).enabled Then
          analogBtn.checked = beChecked
          trace_cfg(i).checked = beChecked
        End If
      End If
    Next analogBtn
  End Sub

  ''' <summary>
  ''' Opens the twin tab (index 1) for twin recordings and the single tab (index 0) otherwise. The
  ''' reset buttons start disabled here, but the Activated handler and the TextChanged handlers can
  ''' enable them again afterwards.
  ''' </summary>
  Private Sub frmOptionConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If Not RawData1.isTwin Then
      TabControl1.SelectedIndex = 0
    Else
      TabControl1.SelectedIndex = 1
    End If
    btnReset1.Enabled = False
    btnReset2.Enabled = False
    btnReset3.Enabled = False
    btnReset4.Enabled = False
    ' When CRBFound is set, the cbCDT caption is relabelled "CRB".
    If CRBFound Then cbCDT.Text = "CRB"
  End Sub

  ''' <summary>
  ''' Any edit to a min or max box, including text set from code, enables the matching reset button.
  ''' Nothing here disables it again.
  ''' </summary>
  Private Sub enableY1defaultBtn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMin1.TextChanged, txtMax1.TextChanged

    btnReset1.Enabled = True

  End Sub

  Private Sub enableY2defaultBtn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMin2.TextChanged, txtMax2.TextChanged

    btnReset2.Enabled = True

  End Sub

  Private Sub enableY3defaultBtn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMin3.TextChanged, txtMax3.TextChanged

    btnReset3.Enabled = True

  End Sub

  Private Sub enableY4defaultBtn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMin4.TextChanged, txtMax4.TextChanged

    btnReset4.Enabled = True

  End Sub


  ''' <summary>
  ''' Enables a reset button whenever its axis's parsed values differ from the fixed pair in its
  ''' row. For example, axis 1 with max 3000 and min 500 differs from 2700/500, so btnReset1 is
  ''' enabled. A button is never disabled here.
  ''' </summary>
  Private Sub frmOptionConfig_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

    If Val(txtMax1.Text) <> 2700 Or Val(txtMin1.Text) <> 500 Then btnReset1.Enabled = True
    If Val(txtMax2.Text) <> 800 Or Val(txtMin2.Text) <> 500 Then btnReset2.Enabled = True
    If Val(txtMax3.Text) <> 100 Or Val(txtMin3.Text) <> 0 Then btnReset3.Enabled = True
    If Val(txtMax4.Text) <> 50 Or Val(txtMin4.Text) <> 0 Then btnReset4.Enabled = True

  End Sub


  ''' <summary>
  ''' NumericUpDown rejects a value outside its Minimum and Maximum by raising an exception. That
  ''' exception is caught, so the control keeps its previous value.
  ''' </summary>
  Private Sub LoadValue(ByRef ctl As NumericUpDown, ByRef val As Integer)
    Try
      ctl.Value = val

    Catch ex As Exception
    End Try

  End Sub


  ''' <summary>
  ''' Any exception raised while setting the text is caught, so the box keeps its previous text. A
  ''' successful set raises TextChanged, which can enable a reset button.
  ''' </summary>
  Private Sub LoadText(ByRef ctl As TextBox, ByRef txt As String)

    Try
      ctl.Text = txt
    Catch ex As Exception
    End Try

  End Sub

#End Region


End Class
End Namespace
