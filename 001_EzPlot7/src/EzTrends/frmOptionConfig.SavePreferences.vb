' Copies the options form's control state into the shared EZP.Prefs object and then persists it
' with EZP.Save. SavePrefs reads checkbox Checked flags, selector Values, line-width Values and
' the four min/max text boxes, each into a Prefs field that mostly has the control's name. Adding
' an option therefore takes a control, a Prefs field and a line here. Closing the window only
' hides it, so the form instance and its controls outlive each showing. Option Strict Off lets
' each assignment convert implicitly between the control property's type and the field's type at
' run time.
Option Strict Off
Option Explicit On
Namespace EzTrends
Partial Public Class frmOptionConfig
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Per-trace settings held as a value type: a colour, a checked flag, an axis number and an
	''' enabled flag. Assigning it copies all four fields.
	''' </summary>
	Public Structure TraceCfg
		Dim bColor As Color
		Dim [checked] As Boolean
		Dim axis_num As Integer
		Dim enabled As Boolean
	End Structure

	''' <summary>
	''' Axis range settings held as a value type, with upper and lower limits plus decimal and
	''' visibility flags. Because it is a structure, changing a copy does not change the original.
	''' </summary>
	Public Structure AxisMaxMin
		Dim max As Double
		Dim min As Double
		Dim isDecimal As Boolean
		Dim visible As Boolean
	End Structure


	''' <summary>
	''' Writes the option controls into EZP.Prefs and then persists them. Nothing is validated here,
	''' so whatever the controls hold is what gets saved.
	''' </summary>
	Private Sub SavePrefs()
		' Each checkbox's Checked state goes to the Prefs field of the same name, starting with
		' the nine numbered cbE boxes and then the nine cbC boxes.
		EZP.Prefs.cbE1 = cbE1.Checked
		EZP.Prefs.cbE2 = cbE2.Checked
		EZP.Prefs.cbE3 = cbE3.Checked
		EZP.Prefs.cbE4 = cbE4.Checked
		EZP.Prefs.cbE5 = cbE5.Checked
		EZP.Prefs.cbE6 = cbE6.Checked
		EZP.Prefs.cbE7 = cbE7.Checked
		EZP.Prefs.cbE8 = cbE8.Checked
		EZP.Prefs.cbE9 = cbE9.Checked

		EZP.Prefs.cbC1 = cbC1.Checked
		EZP.Prefs.cbC2 = cbC2.Checked
		EZP.Prefs.cbC3 = cbC3.Checked
		EZP.Prefs.cbC4 = cbC4.Checked
		EZP.Prefs.cbC5 = cbC5.Checked
		EZP.Prefs.cbC6 = cbC6.Checked
		EZP.Prefs.cbC7 = cbC7.Checked
		EZP.Prefs.cbC8 = cbC8.Checked
		EZP.Prefs.cbC9 = cbC9.Checked

		' Each of these assignments writes its own field and none reads another, so their order
		' among themselves does not matter.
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

		' The controls are spelled cbBat, cbBat1 and cbBat2, while the fields are cbBAT, cbBAT1
		' and cbBAT2. Visual Basic ignores case, so search for these names case-insensitively.
		EZP.Prefs.cbBAT = cbBat.Checked
		EZP.Prefs.cbBAT1 = cbBat1.Checked
		EZP.Prefs.cbBAT2 = cbBat2.Checked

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

		EZP.Prefs.cbMARK = cbMARK.Checked

		' Each nXAxis control's Value goes to the Prefs field of the same name, matching the cbX
		' flag with the same suffix above.
		EZP.Prefs.nT1Axis = nT1Axis.Value
		EZP.Prefs.nT2Axis = nT2Axis.Value
		EZP.Prefs.nCLDAxis = nCLDAxis.Value
		EZP.Prefs.nOILTAxis = nOILTAxis.Value
		EZP.Prefs.nOILPAxis = nOILPAxis.Value
		EZP.Prefs.nCDTAxis = nCDTAxis.Value
		EZP.Prefs.nOATAxis = nOATAxis.Value
		EZP.Prefs.nIATAxis = nIATAxis.Value
		EZP.Prefs.nUSDAxis = nUSDAxis.Value

		EZP.Prefs.nFFAxis = nFFAxis.Value
		EZP.Prefs.nHPAxis = nHPAxis.Value
		EZP.Prefs.nRPMAxis = nRPMAxis.Value

		EZP.Prefs.nMAPAxis = nMAPAxis.Value
		EZP.Prefs.nDIFAxis = nDIFAxis.Value
		EZP.Prefs.nFPAxis = nFPAxis.Value
		EZP.Prefs.nAMP1Axis = nAMP1Axis.Value
		EZP.Prefs.nAMP2Axis = nAMP2Axis.Value

		EZP.Prefs.nLFLAxis = nLFLAxis.Value
		EZP.Prefs.nRFLAxis = nRFLAxis.Value

		EZP.Prefs.nBATAxis = nBATAxis.Value
		EZP.Prefs.nBAT1Axis = nBAT1Axis.Value
		EZP.Prefs.nBAT2Axis = nBAT2Axis.Value
		EZP.Prefs.nITTAxis = nITTAxis.Value

		EZP.Prefs.nNGAxis = nNGAxis.Value
		EZP.Prefs.nNPAxis = nNPAxis.Value
		EZP.Prefs.nTORQAxis = nTORQAxis.Value

		EZP.Prefs.nVFQ1Axis = nVFQ1Axis.Value
		EZP.Prefs.nVFQ2Axis = nVFQ2Axis.Value

		EZP.Prefs.nOFQ1Axis = nOFQ1Axis.Value
		EZP.Prefs.nOFQ2Axis = nOFQ2Axis.Value

		EZP.Prefs.nHFQ1Axis = nHFQ1Axis.Value
		EZP.Prefs.nHFQ2Axis = nHFQ2Axis.Value

		EZP.Prefs.nLAUXAxis = nLAUXAxis.Value
		EZP.Prefs.nRAUXAxis = nRAUXAxis.Value

		' The cbE and cbC groups each store a single value here, rather than one per numbered box.
		EZP.Prefs.sEGTAxis = sEGTAxis.Value
		EZP.Prefs.sCHTAxis = sCHTAxis.Value

		' The control and field names differ here: sLineWidth.Value is stored in SLineThickness.
		' tLineWidth is handled the same way near the end.
		EZP.Prefs.SLineThickness = sLineWidth.Value

		' This block repeats the pattern for controls prefixed L, R and T, and each has its own
		' checkbox and axis fields.
		EZP.Prefs.cbLE1 = cbLE1.Checked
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

		EZP.Prefs.cbTMARK = cbTMARK.Checked

		EZP.Prefs.nLT1Axis = nLT1Axis.Value
		EZP.Prefs.nLT2Axis = nLT2Axis.Value
		EZP.Prefs.nLCLDAxis = nLCLDAxis.Value
		EZP.Prefs.nLOILTAxis = nLOILTAxis.Value
		EZP.Prefs.nLCDTAxis = nLCDTAxis.Value
		EZP.Prefs.nLFFAxis = nLFFAxis.Value
		EZP.Prefs.nLMAPAxis = nLMAPAxis.Value
		EZP.Prefs.nLRPMAxis = nLRPMAxis.Value
		EZP.Prefs.nLDIFAxis = nLDIFAxis.Value
		EZP.Prefs.nLUSDAxis = nLUSDAxis.Value

		EZP.Prefs.nRT1Axis = nRT1Axis.Value
		EZP.Prefs.nRT2Axis = nRT2Axis.Value
		EZP.Prefs.nRCLDAxis = nRCLDAxis.Value
		EZP.Prefs.nROILTAxis = nROILTAxis.Value
		EZP.Prefs.nRCDTAxis = nRCDTAxis.Value
		EZP.Prefs.nRFFAxis = nRFFAxis.Value
		EZP.Prefs.nRMAPAxis = nRMAPAxis.Value
		EZP.Prefs.nRRPMAxis = nRRPMAxis.Value
		EZP.Prefs.nRDIFAxis = nRDIFAxis.Value
		EZP.Prefs.nRUSDAxis = nRUSDAxis.Value

		EZP.Prefs.nTBATAxis = nTBATAxis.Value
		EZP.Prefs.nTOATAxis = nTOATAxis.Value

		' The L and R groups each get their own pair of these values, unlike the single sEGTAxis
		' and sCHTAxis pair above.
		EZP.Prefs.lEGTAxis = lEGTAxis.Value
		EZP.Prefs.lCHTAxis = lCHTAxis.Value
		EZP.Prefs.rEGTAxis = rEGTAxis.Value
		EZP.Prefs.rCHTAxis = rCHTAxis.Value

		' Numbered boxes 7 to 9 for the L and R groups are saved here, apart from boxes 1 to 6
		' above. A new box needs a line in the block that matches its group.
		EZP.Prefs.cbLE7 = cbLE7.Checked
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
		EZP.Prefs.cbRNP = cbRNP.Checked
		EZP.Prefs.cbRTRQ = cbRTRQ.Checked
		EZP.Prefs.cbRITT = cbRITT.Checked
		EZP.Prefs.cbRHYD = cbRHYD.Checked
		EZP.Prefs.cbRHYD2 = cbRHYD2.Checked
		EZP.Prefs.cbTBAT2 = cbTBAT2.Checked
		EZP.Prefs.cbAMP = cbAMP.Checked
		EZP.Prefs.cbTAMP2 = cbTAMP2.Checked

		EZP.Prefs.nLFF2Axis = nLFF2Axis.Value
		EZP.Prefs.nTLFLAxis = nTLFLAxis.Value
		EZP.Prefs.nLFL2Axis = nLFL2Axis.Value
		EZP.Prefs.nLFL3Axis = nLFL3Axis.Value
		EZP.Prefs.nLOILPAxis = nLOILPAxis.Value
		EZP.Prefs.nLIATAxis = nLIATAxis.Value
		EZP.Prefs.nLFPAxis = nLFPAxis.Value
		EZP.Prefs.nLHPAxis = nLHPAxis.Value
		EZP.Prefs.nLNGAxis = nLNGAxis.Value
		EZP.Prefs.nLNPAxis = nLNPAxis.Value
		EZP.Prefs.nLTRQAxis = nLTRQAxis.Value
		EZP.Prefs.nLITTAxis = nLITTAxis.Value
		EZP.Prefs.nLHYDAxis = nLHYDAxis.Value
		EZP.Prefs.nLHYD2Axis = nLHYD2Axis.Value

		EZP.Prefs.nRFF2Axis = nRFF2Axis.Value
		EZP.Prefs.nTRFLAxis = nTRFLAxis.Value
		EZP.Prefs.nRFL2Axis = nRFL2Axis.Value
		EZP.Prefs.nRFL3Axis = nRFL3Axis.Value
		EZP.Prefs.nROILPAxis = nROILPAxis.Value
		EZP.Prefs.nRIATAxis = nRIATAxis.Value
		EZP.Prefs.nRFPAxis = nRFPAxis.Value
		EZP.Prefs.nRHPAxis = nRHPAxis.Value
		EZP.Prefs.nRNGAxis = nRNGAxis.Value
		EZP.Prefs.nRNPAxis = nRNPAxis.Value
		EZP.Prefs.nRTRQAxis = nRTRQAxis.Value
		EZP.Prefs.nRITTAxis = nRITTAxis.Value
		EZP.Prefs.nRHYDAxis = nRHYDAxis.Value
		EZP.Prefs.nRHYD2Axis = nRHYD2Axis.Value
		EZP.Prefs.nTBAT2Axis = nTBAT2Axis.Value
		EZP.Prefs.nAMPAxis = nAMPAxis.Value
		EZP.Prefs.nTAMP2Axis = nTAMP2Axis.Value

		' Range limits are stored as the raw text typed, not as parsed numbers. Empty or
		' non-numeric entries reach Prefs unchanged, so any code reading these fields must handle
		' them.
		EZP.Prefs.txtMax1 = txtMax1.Text
		EZP.Prefs.txtMin1 = txtMin1.Text
		EZP.Prefs.txtMax2 = txtMax2.Text
		EZP.Prefs.txtMin2 = txtMin2.Text
		EZP.Prefs.txtMax3 = txtMax3.Text
		EZP.Prefs.txtMin3 = txtMin3.Text
		EZP.Prefs.txtMax4 = txtMax4.Text
		EZP.Prefs.txtMin4 = txtMin4.Text

		EZP.Prefs.TLineThickness = tLineWidth.Value
		' Save runs last so that it persists every field set above. Calling it earlier would write
		' a partly updated Prefs.
		EZP.Save()
	End Sub


	''' <summary>
	''' Runs on every close of this form, including the title-bar close button.
	''' </summary>
	Private Sub frmOptionConfig_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		' Cancelling the close keeps the form from being disposed, so the same instance can be
		' shown again with its controls intact.
		e.Cancel = True
		' Hiding does not call SavePrefs, so closing the window saves nothing. Edits stay in the
		' controls until SavePrefs runs.
		Me.Hide()
	End Sub

End Class
End Namespace
