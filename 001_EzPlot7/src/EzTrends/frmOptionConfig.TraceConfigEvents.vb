' Collects the form's trace color buttons, visibility checkboxes and axis selectors into
' position-matched lists, then loads the stored trace settings into them. The OK button reverses
' that flow: it reads the controls back into the configuration, replots, hides the form, saves
' preferences and applies the chosen line width to one graph or to both in twin mode. The Select
' and Clear buttons check or uncheck bands of checkboxes by their Tag index, touching only traces
' whose TraceCfg entry is enabled. Closing only hides the form, so the same instance and its
' control state come back on the next show.
Option Strict Off
Option Explicit On
Namespace EzTrends
Partial Public Class frmOptionConfig
  Inherits System.Windows.Forms.Form

#Region "Trace Configuration Button Array"
  ''' <summary>
  ''' Fills btnArr and chkboxArr in the same order so that position n in each refers to the same
  ''' trace: 0–41 left engine (E1–9, C1–9, then 24 others), 42–83 right engine in the same layout,
  ''' 84–89 the shared traces. axisArrL and axisArrR follow only the 24-trace "others" part of each
  ''' side. axisArrR adds five shared entries, with no axis for the last shared checkbox.
  ''' </summary>
  Private Sub loadTwinControls()
    ' New lists are created on every call, so calling this again drops any earlier control
    ' references instead of appending duplicates.
    btnArr = New ArrayList
    chkboxArr = New ArrayList
    axisArrL = New ArrayList
    axisArrR = New ArrayList
    Dim i As Integer = 0
    'Load the Button Array for left screen
    btnArr.Add(Button98)             'LE1
    btnArr.Add(Button97)             'LE2
    btnArr.Add(Button96)             'LE3
    btnArr.Add(Button95)             'LE4
    btnArr.Add(Button94)             'LE5
    btnArr.Add(Button93)             'LE6
    btnArr.Add(btnLE7)               'LE7
    btnArr.Add(btnLE8)               'LE8
    btnArr.Add(btnLE9)               'LE9

    btnArr.Add(Button89)             'LC1
    btnArr.Add(Button88)             'LC2
    btnArr.Add(Button87)             'LC3
    btnArr.Add(Button86)             'LC4
    btnArr.Add(Button85)             'LC5
    btnArr.Add(Button84)             'LC6
    btnArr.Add(btnLC7)               'LC7
    btnArr.Add(btnLC8)               'LC8
    btnArr.Add(btnLC9)               'LC9

    ' The left "others" block has 24 entries, 18 to 41, and its order must match the cbL…
    ' checkboxes and the axisArrL entries below.
    btnArr.Add(Button126)             '0 LT1
    btnArr.Add(Button125)             '1 LT2
    btnArr.Add(Button124)             '2 CLD
    btnArr.Add(Button123)             '3 OILT
    btnArr.Add(Button122)             '4 CDT
    btnArr.Add(Button121)             '5 FF
    btnArr.Add(Button120)             '6 MAP
    btnArr.Add(Button119)             '7 RPM
    btnArr.Add(Button118)             '8 DIF
    btnArr.Add(Button117)             '9 USD
    btnArr.Add(btnLFF2)               'LFF2   '10
    btnArr.Add(btnTLFL)               'TLFL '11
    btnArr.Add(btnLFL2)               'LFL2       
    btnArr.Add(btnLFL3)               'LFL3
    btnArr.Add(btnLOILP)              'OILP
    btnArr.Add(btnLIAT)               'IAT  
    btnArr.Add(btnLFP)                'FP 
    btnArr.Add(btnLHP)                'HP  
    btnArr.Add(btnLNG)                'NG
    btnArr.Add(btnLNP)                'NP   
    btnArr.Add(btnLTRQ)               'TRQ   
    btnArr.Add(btnLITT)               'ITT
    btnArr.Add(btnLHYD)               'HYD TEMP      
    btnArr.Add(btnLHYD2)              'HYD PSI     

    'Load the Button Array for right screen
    btnArr.Add(Button104)            'RE1
    btnArr.Add(Button103)            'RE2
    btnArr.Add(Button102)            'RE3
    btnArr.Add(Button101)            'RE4
    btnArr.Add(Button100)            'RE5
    btnArr.Add(Button99)             'RE6
    btnArr.Add(btnRE7)               'RE7
    btnArr.Add(btnRE8)               'RE8
    btnArr.Add(btnRE9)               'RE9

    btnArr.Add(Button92)             'RC1
    btnArr.Add(Button91)             'RC2
    btnArr.Add(Button90)             'RC3
    btnArr.Add(Button83)             'RC4
    btnArr.Add(Button80)             'RC5
    btnArr.Add(Button79)             'RC6
    btnArr.Add(btnRC7)               'RC7
    btnArr.Add(btnRC8)               'RC8
    btnArr.Add(btnRC9)               'RC9

    btnArr.Add(Button116)            '0 RT1
    btnArr.Add(Button115)            '1 RT2
    btnArr.Add(Button114)            '2 RCLD
    btnArr.Add(Button113)            '3 ROILT
    btnArr.Add(Button112)            '4 RCDT
    btnArr.Add(Button111)            '5 RFF
    btnArr.Add(Button110)            '6 RMAP
    btnArr.Add(Button109)            '7 RRPM
    btnArr.Add(Button108)            '8 RDIF
    btnArr.Add(Button107)            '9 RUSD
    btnArr.Add(btnRFF2)               'RFF2   '10
    btnArr.Add(btnTRFL)               'TRFL '11
    btnArr.Add(btnRFL2)               'RFL2
    btnArr.Add(btnRFL3)               'RFL3
    btnArr.Add(btnROILP)              'OILP
    btnArr.Add(btnRIAT)               'IAT
    btnArr.Add(btnRFP)                'FP
    btnArr.Add(btnRHP)                'HP
    btnArr.Add(btnRNG)                'NG
    btnArr.Add(btnRNP)                'NP
    btnArr.Add(btnRTRQ)               'TRQ
    btnArr.Add(btnRITT)               'ITT
    btnArr.Add(btnRHYD)               'HYD TEMP
    btnArr.Add(btnRHYD2)              'HYD PSI

    ' The six shared buttons end the list at position 89, the upper bound used by the select-all
    ' and clear-all handlers.
    btnArr.Add(Button106)            '0 TBAT
    btnArr.Add(Button105)            '1 TOAT
    btnArr.Add(btnTBAT2)            '2 TBAT2
    btnArr.Add(btnAMP)              '3 AMP
    btnArr.Add(btnTAMP2)              '4 AMP2
    btnArr.Add(Button46)             '5
    '-- chkboxArr for Left screen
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

    'chkboxArr for right twin screen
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
    chkboxArr.Add(cbTMARK)  '5

    'Axis1 label for the left screen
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

    'Axis1 label for the right screen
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

    ' Runs only after all four lists are filled. btnOK_Click starts with the same three calls
    ' before it applies width and axis ranges.
    SetConfigColor()
    SetConfigChecked()
    SetConfigAxis()

  End Sub

#End Region

  Private Sub btnRest1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset1.Click
    ' The argument is the zero-based axis index, the same numbering SetEachAxis uses for
    ' txtMax1/txtMin1 through txtMax4/txtMin4.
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
  ''' The order matters: the configuration is updated from the controls before ReplotAfterConfig
  ''' runs, and the wait cursor covers that work. The form is hidden before preferences are saved
  ''' and line weights applied.
  ''' </summary>
  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Me.Cursor = Windows.Forms.Cursors.WaitCursor
    SetConfigColor()
    SetConfigChecked()
    SetConfigAxis()
    SetLineWidth()
    SetAxisMaxMin()
    CheckYAxisVisible()

    OptionGraph1.ReplotAfterConfig()
    Me.Cursor = Windows.Forms.Cursors.Default
    Me.Hide()

    SavePrefs()

    ' In twin mode both graphs take the twin width control. In standard mode only Graph1 changes,
    ' using the standard width control. CInt rounds the Decimal spinner value to an Integer.
    If RawData1.IsTwin Then
      With Graph1
        Module2.UpdateLineWeight(.AxiPlotX1, CInt(tLineWidth.Value))
      End With
      With RightGraph1
        Module2.UpdateLineWeight(.AxiPlotX1, CInt(tLineWidth.Value))
      End With
    Else
      With Graph1
        Module2.UpdateLineWeight(.AxiPlotX1, CInt(sLineWidth.Value))
      End With
    End If
  End Sub

  ''' <summary>
  ''' Covers all four Y axes, indices 0 to 3, each read from its own pair of text boxes.
  ''' </summary>
  Private Sub SetAxisMaxMin()
    For i As Integer = 0 To 3
      SetEachAxis(i)
    Next i
  End Sub

  ''' <summary>
  ''' Val reads the leading numeric part of the text and gives 0 for text that does not start with a
  ''' number. For example, "12.5x" becomes 12.5 and an empty box becomes 0. An index outside 0–3
  ''' matches no case and leaves both strings empty.
  ''' </summary>
  Private Sub SetEachAxis(ByVal axis_idx As Integer)
    Dim max As String = ""
    Dim min As String = ""

    Select Case axis_idx
      Case 0
        Axis(axis_idx).max = Val(Me.txtMax1.Text)
        Axis(axis_idx).min = Val(Me.txtMin1.Text)

        max = txtMax1.Text
        min = txtMin1.Text

      Case 1
        Axis(axis_idx).max = Val(Me.txtMax2.Text)
        Axis(axis_idx).min = Val(Me.txtMin2.Text)

        max = txtMax2.Text
        min = txtMin2.Text

      Case 2
        Axis(axis_idx).max = Val(Me.txtMax3.Text)
        Axis(axis_idx).min = Val(Me.txtMin3.Text)

        max = txtMax3.Text
        min = txtMin3.Text

      Case 3
        Axis(axis_idx).max = Val(Me.txtMax4.Text)
        Axis(axis_idx).min = Val(Me.txtMin4.Text)

        max = txtMax4.Text
        min = txtMin4.Text
    End Select

    ' The decimal flag depends on the raw text, not the parsed value. Max "100.0" with min "0"
    ' sets isDecimal to True even though both values are whole numbers.
    If max.IndexOf(".") <> -1 Or min.IndexOf(".") <> -1 Then
      Axis(axis_idx).isDecimal = True
    Else
      Axis(axis_idx).isDecimal = False
    End If
  End Sub

#Region "Trace Configuration"

  Private Sub btnClearAllT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAllT.Click
    ' Covers the whole twin range 0–89, both engines plus the shared traces.
    SelectClearCheckBoxes(T_TraceCfg, 0, 89, False)
  End Sub
  Private Sub btnTSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTSelAll.Click
    SelectClearCheckBoxes(T_TraceCfg, 0, 89, True)
  End Sub

  ''' <summary>
  ''' One handler serves every color button. Option Strict Off allows sender's BackColor to be read
  ''' and set through late binding. With AllowFullOpen off, the user chooses only from the basic
  ''' palette. The dialog opens on the button's current color, so Cancel leaves that color as it
  ''' was.
  ''' </summary>
  Private Sub ChangeButtonsColor(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click, Button20.Click, Button21.Click, Button22.Click, Button23.Click, Button24.Click, Button25.Click, Button26.Click, Button27.Click, Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click, Button18.Click, Button37.Click, Button38.Click, Button39.Click, Button40.Click, Button41.Click, Button42.Click, Button43.Click, Button44.Click, Button28.Click, Button29.Click, Button30.Click, Button31.Click, Button32.Click, Button33.Click, Button34.Click, Button35.Click, Button36.Click, Button84.Click, Button85.Click, Button86.Click, Button87.Click, Button88.Click, Button89.Click, Button93.Click, Button94.Click, Button95.Click, Button96.Click, Button97.Click, Button98.Click, Button79.Click, Button80.Click, Button83.Click, Button90.Click, Button91.Click, Button92.Click, Button99.Click, Button100.Click, Button101.Click, Button102.Click, Button103.Click, Button104.Click, Button105.Click, Button106.Click, Button108.Click, Button109.Click, Button110.Click, Button111.Click, Button114.Click, Button115.Click, Button116.Click, Button117.Click, Button118.Click, Button119.Click, Button120.Click, Button121.Click, Button122.Click, Button123.Click, Button124.Click, Button125.Click, Button126.Click, Button113.Click, Button112.Click, Button45.Click, Button46.Click, Button107.Click, btnVFQ1.Click, btnOFQ1.Click, btnOFQ2.Click, btnHFQ1.Click, btnHFQ2.Click, btnVFQ2.Click, btnAMP.Click, btnLAUX.Click, btnLC7.Click, btnLC8.Click, btnLC9.Click, btnLE7.Click, btnLE8.Click, btnLE9.Click, btnLFF2.Click, btnLFL2.Click, btnLFL3.Click, btnLFP.Click, btnLHP.Click, btnLHYD.Click, btnLHYD2.Click, btnLIAT.Click, btnLITT.Click, btnLNG.Click, btnLNP.Click, btnLOILP.Click, btnLTRQ.Click, btnRAUX.Click, btnRC7.Click, btnRC8.Click, btnRC9.Click, btnRE7.Click, btnRE8.Click, btnRE9.Click, btnRFF2.Click, btnRFL2.Click, btnRFL3.Click, btnRFP.Click, btnRHP.Click, btnRHYD.Click, btnRHYD2.Click, btnRIAT.Click, btnRITT.Click, btnRNG.Click, btnRNP.Click, btnROILP.Click, btnRTRQ.Click, btnTAMP2.Click, btnTBAT2.Click, btnTLFL.Click, btnTRFL.Click
    Dim ColorDialog1 As New ColorDialog
    ColorDialog1.AllowFullOpen = False
    ColorDialog1.ShowHelp = False
    ColorDialog1.Color = sender.BackColor

    '  Update the button color if the user clicks OK 
    If ColorDialog1.ShowDialog() = DialogResult.OK Then
      With sender
        .BackColor = ColorDialog1.Color
      End With
    End If

  End Sub
#End Region

#Region "Trace Configuration for Standard"
  Private Sub btnSEGTSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSEGTSel.Click
    ' In the standard layout, 0–17 is the first band, which the E and C checkboxes fill when Tags
    ' follow the list order. 18–52 covers the rest, and 0–52 covers everything.
    SelectClearCheckBoxes(S_TraceCfg, 0, 17, True)
  End Sub
  Private Sub btnSEGTClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSEGTClear.Click
    SelectClearCheckBoxes(S_TraceCfg, 0, 17, False)
  End Sub

  Private Sub btnSOSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOSel.Click
    SelectClearCheckBoxes(S_TraceCfg, 18, 52, True)
  End Sub
  Private Sub btnSOClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOClear.Click
    SelectClearCheckBoxes(S_TraceCfg, 18, 52, False)
  End Sub

  Private Sub btnClrAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClrAll.Click
    SelectClearCheckBoxes(S_TraceCfg, 0, 52, False)
  End Sub
  Private Sub btnSSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSSelAll.Click
    SelectClearCheckBoxes(S_TraceCfg, 0, 52, True)
  End Sub
#End Region
#Region "Trace Configuration for Twin"
  Private Sub btnTLSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTLSel.Click
    ' Twin bands: 0–17 is the left E/C group and 42–59 the right E/C group. The "other" traces sit
    ' in two separate runs, 18–41 and 60–89, so btTOSel and btnTOClear call the helper once for
    ' each run.
    SelectClearCheckBoxes(T_TraceCfg, 0, 17, True)
  End Sub
  Private Sub btnTLClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTLClear.Click
    SelectClearCheckBoxes(T_TraceCfg, 0, 17, False)
  End Sub
  Private Sub btnTRSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTRSel.Click
    SelectClearCheckBoxes(T_TraceCfg, 42, 59, True)
  End Sub
  Private Sub btnTRClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTRClear.Click
    SelectClearCheckBoxes(T_TraceCfg, 42, 59, False)
  End Sub

  Private Sub btTOSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTOSel.Click
    SelectClearCheckBoxes(T_TraceCfg, 18, 41, True)
    SelectClearCheckBoxes(T_TraceCfg, 60, 89, True)
  End Sub
  Private Sub btnTOClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTOClear.Click
    SelectClearCheckBoxes(T_TraceCfg, 18, 41, False)
    SelectClearCheckBoxes(T_TraceCfg, 60, 89, False)
  End Sub

  ''' <summary>
  ''' Every checkbox in chkboxArr is tested, and the one to change is picked by the integer in its
  ''' Tag, not by its position in the list. The checkbox and trace_cfg(tag).checked are set together
  ''' so they stay in sync. Disabled traces keep their current state. For example, selecting 42–59
  ''' checks a box tagged 50 only when trace_cfg(50).enabled is True.
  ''' </summary>
  Private Sub SelectClearCheckBoxes(ByRef trace_cfg() As TraceCfg, ByVal l_idx As Integer, ByVal u_idx As Integer, ByVal beChecked As Boolean)
    Dim ctrlName As Object
    Dim ctrlIndex As Integer

    For Each ctrlName In chkboxArr
      ' The Tag is read through late binding and converted with CInt, so every checkbox in the
      ' list needs a numeric Tag that is a valid index into trace_cfg.
      ctrlIndex = CInt(ctrlName.tag)
      If ctrlIndex >= l_idx And ctrlIndex <= u_idx Then
        If trace_cfg(ctrlIndex).enabled Then 'if enabled then check.
          ctrlName.checked = beChecked
          trace_cfg(ctrlIndex).checked = beChecked
        End If
      End If
    Next
  End Sub

#End Region

  ''' <summary>
  ''' Cancelling the close and hiding the form keeps this instance and its controls alive, so the
  ''' settings shown stay in place for the next time the form is shown.
  ''' </summary>
  Private Sub frmOptionConfig_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Cancel the close and hide the form instead
    e.Cancel = True
    ' Hide the form.
    Me.Hide()
  End Sub

  Private Sub frmOptionConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If Not RawData1.IsTwin Then
      ' Tab 0 is the standard trace page and tab 1 the twin page, chosen from the data's twin
      ' flag.
      Me.TabControl1.SelectedIndex = 0
    Else
      Me.TabControl1.SelectedIndex = 1
    End If

    ' The reset buttons start disabled. TextChanged on the min/max boxes and the Activated check
    ' below are what enable them.
    Me.btnReset1.Enabled = False
    Me.btnReset2.Enabled = False
    Me.btnReset3.Enabled = False
    Me.btnReset4.Enabled = False

    ' When CRBFound is set, the CDT checkbox shows the label "CRB" instead.
    If CRBFound Then
      Me.cbCDT.Text = "CRB"
    End If

  End Sub

  ''' <summary>
  ''' Any edit to an axis box enables that axis's reset, even if the text ends up at its original
  ''' value. Nothing here disables it again.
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

  Private Sub frmOptionConfig_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    ' Each axis is compared with a fixed max/min pair. A mismatch in either value enables that
    ' reset button. For example, max "2700" with min "400" enables btnReset1, and so does an empty
    ' box, since Val gives 0. Matching values never disable a button that is already enabled.
    If Val(txtMax1.Text) <> 2700 Or Val(txtMin1.Text) <> 500 Then
      btnReset1.Enabled = True
    End If

    If Val(txtMax2.Text) <> 800 Or Val(txtMin2.Text) <> 500 Then
      btnReset2.Enabled = True
    End If
    If Val(txtMax3.Text) <> 100 Or Val(txtMin3.Text) <> 0 Then
      btnReset3.Enabled = True
    End If
    If Val(txtMax4.Text) <> 50 Or Val(txtMin4.Text) <> 0 Then
      btnReset4.Enabled = True
    End If
  End Sub

#Region "Form Setting Functions"

  ''' <summary>
  ''' Assigning a value outside the control's Minimum–Maximum range throws. The exception is
  ''' swallowed, so the control keeps its previous value and loading carries on.
  ''' </summary>
  Private Sub LoadValue(ByRef ctl As NumericUpDown, ByRef val As Integer)
    Try
      ctl.Value = val
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Any exception from setting the text is swallowed, so a failed assignment leaves the old text
  ''' in place without interrupting the caller.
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
