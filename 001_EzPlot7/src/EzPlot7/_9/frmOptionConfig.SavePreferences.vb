' Copies the state of the options form's check boxes, numeric spinners and text boxes into the
' shared EZP.Prefs object, then calls EZP.Save to persist them. SavePrefs reads every control
' directly, so it reflects whatever the user has left on the form when it is called. Two small
' value types, TraceCfg and AxisMaxMin, group a trace's display settings and an axis's range. The
' Closing handler cancels the close and hides the form, so the same instance and its control state
' survive until it is shown again.
Imports System
Imports System.Web
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.OleDb

Namespace EzPlot7._9
Partial Public Class frmOptionConfig : Inherits System.Windows.Forms.Form
#Region "Structures"
    ''' <summary>
    ''' Groups one trace's color, checked flag, axis number and enabled flag; as a Structure it is a
    ''' value type, so assigning it to another variable gives an independent copy.
    ''' </summary>
    Public Structure TraceCfg
        Public bColor As System.Drawing.Color
        Public checked As Boolean
        Public axis_num As Integer
        Public enabled As Boolean
    End Structure
    ''' <summary>
    ''' Holds an axis range as Double max and min, together with a decimal-display flag and a
    ''' visibility flag.
    ''' </summary>
    Public Structure AxisMaxMin
        Public max As Double
        Public min As Double
        Public isDecimal As Boolean
        Public visible As Boolean
    End Structure
#End Region
#Region "SavePrefs()"
    ''' <summary>
    ''' Fills EZP.Prefs field by field from the controls, with no validation or range checks, and
    ''' calls EZP.Save only after every field is set. The field names match the control names, with
    ''' the exceptions noted below. If any step throws, the fields assigned before it keep their new
    ''' values, but EZP.Save is not reached.
    ''' </summary>
    Private Sub SavePrefs()
        'checkbox state preferences
        EZP.Prefs.cbE1 = cbE1.Checked
        ' The numbered E series of toggles, one check box per preference field; Checked is a plain
        ' Boolean, so each copy cannot fail.
        EZP.Prefs.cbE2 = cbE2.Checked
        EZP.Prefs.cbE3 = cbE3.Checked
        EZP.Prefs.cbE4 = cbE4.Checked
        EZP.Prefs.cbE5 = cbE5.Checked
        EZP.Prefs.cbE6 = cbE6.Checked
        EZP.Prefs.cbE7 = cbE7.Checked
        EZP.Prefs.cbE8 = cbE8.Checked
        EZP.Prefs.cbE9 = cbE9.Checked

        ' The numbered C series follows the same one-to-one pattern as the E series above.
        EZP.Prefs.cbC1 = cbC1.Checked
        EZP.Prefs.cbC2 = cbC2.Checked
        EZP.Prefs.cbC3 = cbC3.Checked
        EZP.Prefs.cbC4 = cbC4.Checked
        EZP.Prefs.cbC5 = cbC5.Checked
        EZP.Prefs.cbC6 = cbC6.Checked
        EZP.Prefs.cbC7 = cbC7.Checked
        EZP.Prefs.cbC8 = cbC8.Checked
        EZP.Prefs.cbC9 = cbC9.Checked

        ' Named channel toggles; each Prefs field takes the Checked value of the check box with
        ' the same name.
        EZP.Prefs.cbT1 = cbT1.Checked
        EZP.Prefs.cbT2 = cbT2.Checked
        EZP.Prefs.cbCLD = cbCLD.Checked
        EZP.Prefs.cbOILT = cbOILT.Checked
        EZP.Prefs.cbOILP = cbOILP.Checked
        EZP.Prefs.cbCDT = cbCDT.Checked
        EZP.Prefs.cbOAT = cbOAT.Checked
        EZP.Prefs.cbIAT = cbIAT.Checked
        EZP.Prefs.cbUSD = cbUSD.Checked
        EZP.Prefs.cbFF = cbFF.Checked
        EZP.Prefs.cbHP = cbHP.Checked
        EZP.Prefs.cbRPM = cbRPM.Checked
        EZP.Prefs.cbMAP = cbMAP.Checked
        EZP.Prefs.cbDIF = cbDIF.Checked
        EZP.Prefs.cbFP = cbFP.Checked
        EZP.Prefs.cbAMP1 = cbAMP1.Checked
        EZP.Prefs.cbAMP2 = cbAMP2.Checked
        EZP.Prefs.cbLFL = cbLFL.Checked
        EZP.Prefs.cbRFL = cbRFL.Checked
        EZP.Prefs.cbBAT = cbBAT.Checked
        EZP.Prefs.cbBAT1 = cbBAT1.Checked
        EZP.Prefs.cbBAT2 = cbBAT2.Checked
        EZP.Prefs.cbITT = cbITT.Checked
        EZP.Prefs.cbNG = cbNG.Checked
        EZP.Prefs.cbNP = cbNP.Checked
        EZP.Prefs.cbTORQ = cbTORQ.Checked
        EZP.Prefs.cbVFQ1 = cbVFQ1.Checked
        EZP.Prefs.cbVFQ2 = cbVFQ2.Checked
        EZP.Prefs.cbOFQ1 = cbOFQ1.Checked
        EZP.Prefs.cbOFQ2 = cbOFQ2.Checked
        EZP.Prefs.cbHFQ1 = cbHFQ1.Checked
        EZP.Prefs.cbHFQ2 = cbHFQ2.Checked
        EZP.Prefs.cbLAUX = cbLAUX.Checked
        EZP.Prefs.cbRAUX = cbRAUX.Checked
        EZP.Prefs.cbFF2 = cbFF2.Checked
        EZP.Prefs.cbUSD2 = cbUSD2.Checked
        EZP.Prefs.cbHYD1 = cbHYD1.Checked
        EZP.Prefs.cbHYD2 = cbHYD2.Checked
        EZP.Prefs.cbMARK = cbMARK.Checked
        'axis number props
        EZP.Prefs.nT1Axis = Convert.ToInt32(nT1Axis.Value)
        ' Each spinner's Value is a Decimal, and Convert.ToInt32 rounds it to the nearest integer
        ' with ties going to the even number, so 2.5 is stored as 2 and 3.5 as 4. A value outside
        ' the Int32 range throws OverflowException and stops the save.
        EZP.Prefs.nT2Axis = Convert.ToInt32(nT2Axis.Value)
        EZP.Prefs.nCLDAxis = Convert.ToInt32(nCLDAxis.Value)
        EZP.Prefs.nOILTAxis = Convert.ToInt32(nOILTAxis.Value)
        EZP.Prefs.nOILPAxis = Convert.ToInt32(nOILPAxis.Value)
        EZP.Prefs.nCDTAxis = Convert.ToInt32(nCDTAxis.Value)
        EZP.Prefs.nOATAxis = Convert.ToInt32(nOATAxis.Value)
        EZP.Prefs.nIATAxis = Convert.ToInt32(nIATAxis.Value)
        EZP.Prefs.nUSDAxis = Convert.ToInt32(nUSDAxis.Value)
        EZP.Prefs.nFFAxis = Convert.ToInt32(nFFAxis.Value)
        EZP.Prefs.nHPAxis = Convert.ToInt32(nHPAxis.Value)
        EZP.Prefs.nRPMAxis = Convert.ToInt32(nRPMAxis.Value)
        EZP.Prefs.nMAPAxis = Convert.ToInt32(nMAPAxis.Value)
        EZP.Prefs.nDIFAxis = Convert.ToInt32(nDIFAxis.Value)
        EZP.Prefs.nFPAxis = Convert.ToInt32(nFPAxis.Value)
        EZP.Prefs.nAMP1Axis = Convert.ToInt32(nAMP1Axis.Value)
        EZP.Prefs.nAMP2Axis = Convert.ToInt32(nAMP2Axis.Value)
        EZP.Prefs.nLFLAxis = Convert.ToInt32(nLFLAxis.Value)
        EZP.Prefs.nRFLAxis = Convert.ToInt32(nRFLAxis.Value)
        EZP.Prefs.nBATAxis = Convert.ToInt32(nBATAxis.Value)
        EZP.Prefs.nBAT1Axis = Convert.ToInt32(nBAT1Axis.Value)
        EZP.Prefs.nBAT2Axis = Convert.ToInt32(nBAT2Axis.Value)
        EZP.Prefs.nITTAxis = Convert.ToInt32(nITTAxis.Value)
        EZP.Prefs.nNGAxis = Convert.ToInt32(nNGAxis.Value)
        EZP.Prefs.nNPAxis = Convert.ToInt32(nNPAxis.Value)
        EZP.Prefs.nTORQAxis = Convert.ToInt32(nTORQAxis.Value)
        EZP.Prefs.nVFQ1Axis = Convert.ToInt32(nVFQ1Axis.Value)
        EZP.Prefs.nVFQ2Axis = Convert.ToInt32(nVFQ2Axis.Value)
        EZP.Prefs.nOFQ1Axis = Convert.ToInt32(nOFQ1Axis.Value)
        EZP.Prefs.nOFQ2Axis = Convert.ToInt32(nOFQ2Axis.Value)
        EZP.Prefs.nHFQ1Axis = Convert.ToInt32(nHFQ1Axis.Value)
        EZP.Prefs.nHFQ2Axis = Convert.ToInt32(nHFQ2Axis.Value)
        EZP.Prefs.nLAUXAxis = Convert.ToInt32(nLAUXAxis.Value)
        EZP.Prefs.nRAUXAxis = Convert.ToInt32(nRAUXAxis.Value)
        EZP.Prefs.nFF2Axis = Convert.ToInt32(nFF2Axis.Value)
        EZP.Prefs.nUSD2Axis = Convert.ToInt32(nUSD2Axis.Value)
        EZP.Prefs.nHYD1Axis = Convert.ToInt32(nHYD1Axis.Value)
        EZP.Prefs.nHYD2Axis = Convert.ToInt32(nHYD2Axis.Value)
        ' The s-prefixed EGT and CHT axis numbers use the same Decimal-to-Int32 conversion as the
        ' n-prefixed spinners.
        EZP.Prefs.sEGTAxis = Convert.ToInt32(sEGTAxis.Value)
        EZP.Prefs.sCHTAxis = Convert.ToInt32(sCHTAxis.Value)
        ' The preference name and the control name differ here: SLineThickness is read from the
        ' sLineWidth spinner, rounded like the axis values.
        EZP.Prefs.SLineThickness = Convert.ToInt32(sLineWidth.Value)


        'checkbox state preferences
        EZP.Prefs.cbLE1 = cbLE1.Checked
        ' A second block of toggles, with L- and R-prefixed names plus a few T-prefixed ones; like
        ' the first block, it maps each check box to the field of the same name.
        EZP.Prefs.cbLE2 = cbLE2.Checked
        EZP.Prefs.cbLE3 = cbLE3.Checked
        EZP.Prefs.cbLE4 = cbLE4.Checked
        EZP.Prefs.cbLE5 = cbLE5.Checked
        EZP.Prefs.cbLE6 = cbLE6.Checked
        EZP.Prefs.cbLC1 = cbLC1.Checked
        EZP.Prefs.cbLC2 = cbLC2.Checked
        EZP.Prefs.cbLC3 = cbLC3.Checked
        EZP.Prefs.cbLC4 = cbLC4.Checked
        EZP.Prefs.cbLC5 = cbLC5.Checked
        EZP.Prefs.cbLC6 = cbLC6.Checked
        EZP.Prefs.cbLT1 = cbLT1.Checked
        EZP.Prefs.cbLT2 = cbLT2.Checked
        EZP.Prefs.cbLCLD = cbLCLD.Checked
        EZP.Prefs.cbLOILT = cbLOILT.Checked
        EZP.Prefs.cbLCDT = cbLCDT.Checked
        EZP.Prefs.cbLFF = cbLFF.Checked
        EZP.Prefs.cbLMAP = cbLMAP.Checked
        EZP.Prefs.cbLRPM = cbLRPM.Checked
        EZP.Prefs.cbLDIF = cbLDIF.Checked
        EZP.Prefs.cbLUSD = cbLUSD.Checked
        EZP.Prefs.cbRE1 = cbRE1.Checked
        EZP.Prefs.cbRE2 = cbRE2.Checked
        EZP.Prefs.cbRE3 = cbRE3.Checked
        EZP.Prefs.cbRE4 = cbRE4.Checked
        EZP.Prefs.cbRE5 = cbRE5.Checked
        EZP.Prefs.cbRE6 = cbRE6.Checked
        EZP.Prefs.cbRC1 = cbRC1.Checked
        EZP.Prefs.cbRC2 = cbRC2.Checked
        EZP.Prefs.cbRC3 = cbRC3.Checked
        EZP.Prefs.cbRC4 = cbRC4.Checked
        EZP.Prefs.cbRC5 = cbRC5.Checked
        EZP.Prefs.cbRC6 = cbRC6.Checked
        EZP.Prefs.cbRT1 = cbRT1.Checked
        EZP.Prefs.cbRT2 = cbRT2.Checked
        EZP.Prefs.cbRCLD = cbRCLD.Checked
        EZP.Prefs.cbROILT = cbROILT.Checked
        EZP.Prefs.cbRCDT = cbRCDT.Checked
        EZP.Prefs.cbRFF = cbRFF.Checked
        EZP.Prefs.cbRMAP = cbRMAP.Checked
        EZP.Prefs.cbRRPM = cbRRPM.Checked
        EZP.Prefs.cbRDIF = cbRDIF.Checked
        EZP.Prefs.cbRUSD = cbRUSD.Checked
        EZP.Prefs.cbTBAT = cbTBAT.Checked
        EZP.Prefs.cbTOAT = cbTOAT.Checked

        ' cbTMARK is stored on its own, apart from the L and R groups.
        EZP.Prefs.cbTMARK = cbTMARK.Checked

        ' Axis numbers for the second block, converted from Decimal with the same rounding and
        ' overflow behavior as the first.
        EZP.Prefs.nLT1Axis = Convert.ToInt32(nLT1Axis.Value)
        EZP.Prefs.nLT2Axis = Convert.ToInt32(nLT2Axis.Value)
        EZP.Prefs.nLCLDAxis = Convert.ToInt32(nLCLDAxis.Value)
        EZP.Prefs.nLOILTAxis = Convert.ToInt32(nLOILTAxis.Value)
        EZP.Prefs.nLCDTAxis = Convert.ToInt32(nLCDTAxis.Value)
        EZP.Prefs.nLFFAxis = Convert.ToInt32(nLFFAxis.Value)
        EZP.Prefs.nLMAPAxis = Convert.ToInt32(nLMAPAxis.Value)
        EZP.Prefs.nLRPMAxis = Convert.ToInt32(nLRPMAxis.Value)
        EZP.Prefs.nLDIFAxis = Convert.ToInt32(nLDIFAxis.Value)
        EZP.Prefs.nLUSDAxis = Convert.ToInt32(nLUSDAxis.Value)
        EZP.Prefs.nRT1Axis = Convert.ToInt32(nRT1Axis.Value)
        EZP.Prefs.nRT2Axis = Convert.ToInt32(nRT2Axis.Value)
        EZP.Prefs.nRCLDAxis = Convert.ToInt32(nRCLDAxis.Value)
        EZP.Prefs.nROILTAxis = Convert.ToInt32(nROILTAxis.Value)
        EZP.Prefs.nRCDTAxis = Convert.ToInt32(nRCDTAxis.Value)
        EZP.Prefs.nRFFAxis = Convert.ToInt32(nRFFAxis.Value)
        EZP.Prefs.nRMAPAxis = Convert.ToInt32(nRMAPAxis.Value)
        EZP.Prefs.nRRPMAxis = Convert.ToInt32(nRRPMAxis.Value)
        EZP.Prefs.nRDIFAxis = Convert.ToInt32(nRDIFAxis.Value)
        EZP.Prefs.nRUSDAxis = Convert.ToInt32(nRUSDAxis.Value)
        EZP.Prefs.nTBATAxis = Convert.ToInt32(nTBATAxis.Value)
        EZP.Prefs.nTOATAxis = Convert.ToInt32(nTOATAxis.Value)
        EZP.Prefs.lEGTAxis = Convert.ToInt32(lEGTAxis.Value)
        EZP.Prefs.lCHTAxis = Convert.ToInt32(lCHTAxis.Value)
        ' rEGTAxis and rCHTAxis are read from the lEGTAxis and lCHTAxis spinners, not from
        ' controls of their own, so after a save they always hold the same numbers as lEGTAxis and
        ' lCHTAxis. For example, a left EGT spinner at 3 stores 3 in both lEGTAxis and rEGTAxis.
        EZP.Prefs.rEGTAxis = Convert.ToInt32(lEGTAxis.Value)
        EZP.Prefs.rCHTAxis = Convert.ToInt32(lCHTAxis.Value)
        'set a dependence on the left egt cht axis used for the TMARK property
        EZP.Prefs.cbLE7 = cbLE7.Checked
        ' Further toggles for the L, R and T groups, each copied directly from its check box's
        ' Checked value.
        EZP.Prefs.cbLE8 = cbLE8.Checked
        EZP.Prefs.cbLE9 = cbLE9.Checked
        EZP.Prefs.cbLC7 = cbLC7.Checked
        EZP.Prefs.cbLC8 = cbLC8.Checked
        EZP.Prefs.cbLC9 = cbLC9.Checked
        EZP.Prefs.cbLFF2 = cbLFF2.Checked
        EZP.Prefs.cbTLFL = cbTLFL.Checked
        EZP.Prefs.cbLFL2 = cbLFL2.Checked
        EZP.Prefs.cbLFL3 = cbLFL3.Checked
        EZP.Prefs.cbLOILP = cbLOILP.Checked
        EZP.Prefs.cbLIAT = cbLIAT.Checked
        EZP.Prefs.cbLFP = cbLFP.Checked
        EZP.Prefs.cbLHP = cbLHP.Checked
        EZP.Prefs.cbLNG = cbLNG.Checked
        EZP.Prefs.cbLNP = cbLNP.Checked
        EZP.Prefs.cbLTRQ = cbLTRQ.Checked
        EZP.Prefs.cbLITT = cbLITT.Checked
        EZP.Prefs.cbLHYD = cbLHYD.Checked
        EZP.Prefs.cbLHYD2 = cbLHYD2.Checked
        EZP.Prefs.cbRE7 = cbRE7.Checked
        EZP.Prefs.cbRE8 = cbRE8.Checked
        EZP.Prefs.cbRE9 = cbRE9.Checked
        EZP.Prefs.cbRC7 = cbRC7.Checked
        EZP.Prefs.cbRC8 = cbRC8.Checked
        EZP.Prefs.cbRC9 = cbRC9.Checked
        EZP.Prefs.cbRFF2 = cbRFF2.Checked
        EZP.Prefs.cbTRFL = cbTRFL.Checked
        EZP.Prefs.cbRFL2 = cbRFL2.Checked
        EZP.Prefs.cbRFL3 = cbRFL3.Checked
        EZP.Prefs.cbROILP = cbROILP.Checked
        EZP.Prefs.cbRIAT = cbRIAT.Checked
        EZP.Prefs.cbRFP = cbRFP.Checked
        EZP.Prefs.cbRHP = cbRHP.Checked
        EZP.Prefs.cbRNG = cbRNG.Checked
        EZP.Prefs.cbRTRQ = cbRTRQ.Checked
        EZP.Prefs.cbRITT = cbRITT.Checked
        EZP.Prefs.cbRHYD = cbRHYD.Checked
        EZP.Prefs.cbRHYD2 = cbRHYD2.Checked
        EZP.Prefs.cbTBAT2 = cbTBAT2.Checked
        EZP.Prefs.cbAMP = cbAMP.Checked
        EZP.Prefs.cbTAMP2 = cbTAMP2.Checked
        'axis number props
        EZP.Prefs.nLFF2Axis = Convert.ToInt32(nLFF2Axis.Value)
        ' Axis numbers for the toggles just above, using the same conversion as the earlier axis
        ' spinners.
        EZP.Prefs.nTLFLAxis = Convert.ToInt32(nTLFLAxis.Value)
        EZP.Prefs.nLFL2Axis = Convert.ToInt32(nLFL2Axis.Value)
        EZP.Prefs.nLFL3Axis = Convert.ToInt32(nLFL3Axis.Value)
        EZP.Prefs.nLOILPAxis = Convert.ToInt32(nLOILPAxis.Value)
        EZP.Prefs.nLIATAxis = Convert.ToInt32(nLIATAxis.Value)
        EZP.Prefs.nLFPAxis = Convert.ToInt32(nLFPAxis.Value)
        EZP.Prefs.nLHPAxis = Convert.ToInt32(nLHPAxis.Value)
        EZP.Prefs.nLNGAxis = Convert.ToInt32(nLNGAxis.Value)
        EZP.Prefs.nLNPAxis = Convert.ToInt32(nLNPAxis.Value)
        EZP.Prefs.nLTRQAxis = Convert.ToInt32(nLTRQAxis.Value)
        EZP.Prefs.nLITTAxis = Convert.ToInt32(nLITTAxis.Value)
        EZP.Prefs.nLHYDAxis = Convert.ToInt32(nLHYDAxis.Value)
        EZP.Prefs.nLHYD2Axis = Convert.ToInt32(nLHYD2Axis.Value)
        EZP.Prefs.nRFF2Axis = Convert.ToInt32(nRFF2Axis.Value)
        EZP.Prefs.nTRFLAxis = Convert.ToInt32(nTRFLAxis.Value)
        EZP.Prefs.nRFL2Axis = Convert.ToInt32(nRFL2Axis.Value)
        EZP.Prefs.nRFL3Axis = Convert.ToInt32(nRFL3Axis.Value)
        EZP.Prefs.nROILPAxis = Convert.ToInt32(nROILPAxis.Value)
        EZP.Prefs.nRIATAxis = Convert.ToInt32(nRIATAxis.Value)
        EZP.Prefs.nRFPAxis = Convert.ToInt32(nRFPAxis.Value)
        EZP.Prefs.nRHPAxis = Convert.ToInt32(nRHPAxis.Value)
        EZP.Prefs.nRNGAxis = Convert.ToInt32(nRNGAxis.Value)
        EZP.Prefs.nRNPAxis = Convert.ToInt32(nRNPAxis.Value)
        EZP.Prefs.nRTRQAxis = Convert.ToInt32(nRTRQAxis.Value)
        EZP.Prefs.nRITTAxis = Convert.ToInt32(nRITTAxis.Value)
        EZP.Prefs.nRHYDAxis = Convert.ToInt32(nRHYDAxis.Value)
        EZP.Prefs.nRHYD2Axis = Convert.ToInt32(nRHYD2Axis.Value)

        'min max boxes
        EZP.Prefs.txtMax1 = txtMax1.Text
        ' The min and max boxes are stored as raw strings; nothing here parses them, so empty or
        ' non-numeric text is saved unchanged and must be handled wherever these fields are read
        ' back.
        EZP.Prefs.txtMin1 = txtMin1.Text
        EZP.Prefs.txtMax2 = txtMax2.Text
        EZP.Prefs.txtMin2 = txtMin2.Text
        EZP.Prefs.txtMax3 = txtMax3.Text
        EZP.Prefs.txtMin3 = txtMin3.Text
        EZP.Prefs.txtMax4 = txtMax4.Text
        EZP.Prefs.txtMin4 = txtMin4.Text

        ' TLineThickness comes from the tLineWidth spinner, mirroring SLineThickness and
        ' sLineWidth above.
        EZP.Prefs.TLineThickness = Convert.ToInt32(tLineWidth.Value)

        ' Persists the fully populated Prefs; calling it last ensures the saved data includes
        ' every field set above in this call.
        EZP.Save()
    End Sub
#End Region

    ''' <summary>
    ''' Handles the form's Closing event so that closing the window does not dispose the form.
    ''' </summary>
    Private Sub frmOptionConfig_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Setting Cancel to True stops the close, and Hide then makes the form invisible, so the
        ' control values are still in place the next time the form is shown. This handler does not
        ' call SavePrefs, so closing the window alone writes nothing to EZP.Prefs.
        e.Cancel = True
        Me.Hide()
    End Sub
End Class
End Namespace
