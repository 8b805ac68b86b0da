Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Namespace EzPlot7._9
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the saved preferences into the dialog's controls. It only reads EZP.Prefs and never
    ''' writes back to it. There is no exception handling, so an exception at any step leaves every
    ''' control after it at its designer value.
    ''' </summary>
    Private Sub LoadPrefs()
        ' Setting Checked raises CheckedChanged whenever the value actually changes, so any
        ' handler on these boxes runs during this load. At that point, controls further down still
        ' hold their designer values. A handler that reads other controls must not rely on them
        ' already showing saved settings.
        cbE1.Checked = EZP.Prefs.cbE1
        ' Each checkbox reads the Prefs field with its own name, so cbE2 gets EZP.Prefs.cbE2. The
        ' E run covers boxes 1 to 9 across two blocks.
        cbE2.Checked = EZP.Prefs.cbE2
        cbE3.Checked = EZP.Prefs.cbE3
        cbE4.Checked = EZP.Prefs.cbE4

        ' By the time cbE5 is set, cbE1 to cbE4 already show saved values, while every C, T and
        ' later box still holds its earlier state, which is what a CheckedChanged handler here
        ' would see.
        cbE5.Checked = EZP.Prefs.cbE5
        cbE6.Checked = EZP.Prefs.cbE6
        cbE7.Checked = EZP.Prefs.cbE7
        cbE8.Checked = EZP.Prefs.cbE8
        cbE9.Checked = EZP.Prefs.cbE9

        ' The C run mirrors the E run, boxes 1 to 9 in two blocks, and is loaded only after all
        ' nine E boxes.
        cbC1.Checked = EZP.Prefs.cbC1
        cbC2.Checked = EZP.Prefs.cbC2
        cbC3.Checked = EZP.Prefs.cbC3
        cbC4.Checked = EZP.Prefs.cbC4

        cbC5.Checked = EZP.Prefs.cbC5
        cbC6.Checked = EZP.Prefs.cbC6
        cbC7.Checked = EZP.Prefs.cbC7
        cbC8.Checked = EZP.Prefs.cbC8
        cbC9.Checked = EZP.Prefs.cbC9

        ' Because Option Strict is off, a Prefs field that is not Boolean is converted to Boolean
        ' at run time when assigned to Checked. A value that cannot be converted throws here and
        ' ends the load early.
        cbT1.Checked = EZP.Prefs.cbT1
        ' cbT2 ends the numbered groups. The single-channel boxes follow, one assignment each.
        cbT2.Checked = EZP.Prefs.cbT2

        ' These single-channel boxes have no numbered grouping, so each new channel of this kind
        ' needs its own line here and a matching Prefs field.
        cbCLD.Checked = EZP.Prefs.cbCLD
        cbOILT.Checked = EZP.Prefs.cbOILT
        cbOILP.Checked = EZP.Prefs.cbOILP
        cbCDT.Checked = EZP.Prefs.cbCDT
        cbOAT.Checked = EZP.Prefs.cbOAT
        cbIAT.Checked = EZP.Prefs.cbIAT
        cbUSD.Checked = EZP.Prefs.cbUSD
        cbFF.Checked = EZP.Prefs.cbFF
        cbHP.Checked = EZP.Prefs.cbHP
        cbRPM.Checked = EZP.Prefs.cbRPM
        cbMAP.Checked = EZP.Prefs.cbMAP
        cbDIF.Checked = EZP.Prefs.cbDIF
        cbFP.Checked = EZP.Prefs.cbFP
        cbAMP1.Checked = EZP.Prefs.cbAMP1
        cbAMP2.Checked = EZP.Prefs.cbAMP2
        cbLFL.Checked = EZP.Prefs.cbLFL
        cbRFL.Checked = EZP.Prefs.cbRFL
        cbBAT.Checked = EZP.Prefs.cbBAT
        cbBAT1.Checked = EZP.Prefs.cbBAT1
        cbBAT2.Checked = EZP.Prefs.cbBAT2

        ' ITT, NG, NP and TORQ load after the battery boxes, so a handler on one of them sees
        ' every earlier box already restored.
        cbITT.Checked = EZP.Prefs.cbITT
        cbNG.Checked = EZP.Prefs.cbNG
        cbNP.Checked = EZP.Prefs.cbNP
        cbTORQ.Checked = EZP.Prefs.cbTORQ

        ' The paired 1 and 2 boxes load side by side, so by the time cbVFQ2 is set, cbVFQ1 already
        ' holds its saved value.
        cbVFQ1.Checked = EZP.Prefs.cbVFQ1
        cbVFQ2.Checked = EZP.Prefs.cbVFQ2
        cbOFQ1.Checked = EZP.Prefs.cbOFQ1
        cbOFQ2.Checked = EZP.Prefs.cbOFQ2
        cbHFQ1.Checked = EZP.Prefs.cbHFQ1
        cbHFQ2.Checked = EZP.Prefs.cbHFQ2
        cbLAUX.Checked = EZP.Prefs.cbLAUX
        cbRAUX.Checked = EZP.Prefs.cbRAUX
        cbFF2.Checked = EZP.Prefs.cbFF2

        cbUSD2.Checked = EZP.Prefs.cbUSD
        ' cbHYD1, cbHYD2 and cbMARK end the first checkbox pass. Every numeric selector below
        ' still holds its earlier value while any handler on these boxes runs.
        cbHYD1.Checked = EZP.Prefs.cbHYD1
        cbHYD2.Checked = EZP.Prefs.cbHYD2
        cbMARK.Checked = EZP.Prefs.cbMARK

        ' The numeric selectors go through LoadValue rather than direct assignment, so any limit
        ' or conversion applied to a stored value belongs to that helper. This method checks none
        ' itself.
        LoadValue(nT1Axis, EZP.Prefs.nT1Axis)
        ' Each selector is paired with the Prefs field of the same name, one LoadValue call per
        ' control, in the same channel order as the checkboxes above.
        LoadValue(nT2Axis, EZP.Prefs.nT2Axis)
        LoadValue(nCLDAxis, EZP.Prefs.nCLDAxis)
        LoadValue(nOILTAxis, EZP.Prefs.nOILTAxis)
        LoadValue(nOILPAxis, EZP.Prefs.nOILPAxis)
        LoadValue(nCDTAxis, EZP.Prefs.nCDTAxis)
        LoadValue(nOATAxis, EZP.Prefs.nOATAxis)
        LoadValue(nIATAxis, EZP.Prefs.nIATAxis)
        LoadValue(nUSDAxis, EZP.Prefs.nUSDAxis)
        LoadValue(nFFAxis, EZP.Prefs.nFFAxis)
        LoadValue(nHPAxis, EZP.Prefs.nHPAxis)
        LoadValue(nRPMAxis, EZP.Prefs.nRPMAxis)
        LoadValue(nMAPAxis, EZP.Prefs.nMAPAxis)
        LoadValue(nDIFAxis, EZP.Prefs.nDIFAxis)
        LoadValue(nFPAxis, EZP.Prefs.nFPAxis)
        LoadValue(nAMP1Axis, EZP.Prefs.nAMP1Axis)
        LoadValue(nAMP2Axis, EZP.Prefs.nAMP2Axis)
        LoadValue(nLFLAxis, EZP.Prefs.nLFLAxis)
        LoadValue(nRFLAxis, EZP.Prefs.nRFLAxis)

        LoadValue(nBATAxis, EZP.Prefs.nBATAxis)
        LoadValue(nBAT1Axis, EZP.Prefs.nBAT1Axis)
        LoadValue(nBAT2Axis, EZP.Prefs.nBAT2Axis)

        LoadValue(nITTAxis, EZP.Prefs.nITTAxis)
        LoadValue(nNGAxis, EZP.Prefs.nNGAxis)
        LoadValue(nNPAxis, EZP.Prefs.nNPAxis)
        LoadValue(nTORQAxis, EZP.Prefs.nTORQAxis)

        LoadValue(nVFQ1Axis, EZP.Prefs.nVFQ1Axis)
        LoadValue(nVFQ2Axis, EZP.Prefs.nVFQ2Axis)
        LoadValue(nOFQ1Axis, EZP.Prefs.nOFQ1Axis)
        LoadValue(nOFQ2Axis, EZP.Prefs.nOFQ2Axis)
        LoadValue(nHFQ1Axis, EZP.Prefs.nHFQ1Axis)
        LoadValue(nHFQ2Axis, EZP.Prefs.nHFQ2Axis)
        LoadValue(nLAUXAxis, EZP.Prefs.nLAUXAxis)
        LoadValue(nRAUXAxis, EZP.Prefs.nRAUXAxis)
        LoadValue(nFF2Axis, EZP.Prefs.nFF2Axis)

        LoadValue(nUSD2Axis, EZP.Prefs.nUSD2Axis)
        LoadValue(nHYD1Axis, EZP.Prefs.nHYD1Axis)
        LoadValue(nHYD2Axis, EZP.Prefs.nHYD2Axis)

        ' Digital Traces
        LoadValue(sEGTAxis, EZP.Prefs.sEGTAxis)
        LoadValue(sCHTAxis, EZP.Prefs.sCHTAxis)
        ' Here the control and field names differ: sLineWidth reads Prefs.SLineThickness, so a
        ' search for the control name will not find the field it loads from.
        LoadValue(sLineWidth, EZP.Prefs.SLineThickness)

        ' These checkbox groups are written out line by line, not in a loop. A control added to
        ' the dialog stays at its designer state until it gets its own assignment here.
        cbLE1.Checked = EZP.Prefs.cbLE1
        ' The LE run goes 1 to 6 here and 7 to 9 further down, so all nine lines must be checked
        ' when the group changes.
        cbLE2.Checked = EZP.Prefs.cbLE2
        cbLE3.Checked = EZP.Prefs.cbLE3
        cbLE4.Checked = EZP.Prefs.cbLE4
        cbLE5.Checked = EZP.Prefs.cbLE5
        cbLE6.Checked = EZP.Prefs.cbLE6

        ' The LC run is split the same way, 1 to 6 here and 7 to 9 lower down.
        cbLC1.Checked = EZP.Prefs.cbLC1
        cbLC2.Checked = EZP.Prefs.cbLC2
        cbLC3.Checked = EZP.Prefs.cbLC3
        cbLC4.Checked = EZP.Prefs.cbLC4
        cbLC5.Checked = EZP.Prefs.cbLC5
        cbLC6.Checked = EZP.Prefs.cbLC6

        cbLT1.Checked = EZP.Prefs.cbLT1
        cbLT2.Checked = EZP.Prefs.cbLT2

        ' CLD, OILT and CDT each have one L box, loaded in the same order as their plain boxes
        ' above.
        cbLCLD.Checked = EZP.Prefs.cbLCLD
        cbLOILT.Checked = EZP.Prefs.cbLOILT
        cbLCDT.Checked = EZP.Prefs.cbLCDT

        cbLFF.Checked = EZP.Prefs.cbLFF
        cbLMAP.Checked = EZP.Prefs.cbLMAP
        cbLRPM.Checked = EZP.Prefs.cbLRPM
        cbLDIF.Checked = EZP.Prefs.cbLDIF
        cbLUSD.Checked = EZP.Prefs.cbLUSD

        ' The R boxes repeat the L layout line for line, from RE1 to RUSD, so the two sides stay
        ' in step only if both lists are edited together.
        cbRE1.Checked = EZP.Prefs.cbRE1
        cbRE2.Checked = EZP.Prefs.cbRE2
        cbRE3.Checked = EZP.Prefs.cbRE3
        cbRE4.Checked = EZP.Prefs.cbRE4
        cbRE5.Checked = EZP.Prefs.cbRE5
        cbRE6.Checked = EZP.Prefs.cbRE6

        cbRC1.Checked = EZP.Prefs.cbRC1
        cbRC2.Checked = EZP.Prefs.cbRC2
        cbRC3.Checked = EZP.Prefs.cbRC3
        cbRC4.Checked = EZP.Prefs.cbRC4
        cbRC5.Checked = EZP.Prefs.cbRC5
        cbRC6.Checked = EZP.Prefs.cbRC6

        cbRT1.Checked = EZP.Prefs.cbRT1
        cbRT2.Checked = EZP.Prefs.cbRT2

        cbRCLD.Checked = EZP.Prefs.cbRCLD
        cbROILT.Checked = EZP.Prefs.cbROILT
        cbRCDT.Checked = EZP.Prefs.cbRCDT

        cbRFF.Checked = EZP.Prefs.cbRFF
        cbRMAP.Checked = EZP.Prefs.cbRMAP
        cbRRPM.Checked = EZP.Prefs.cbRRPM
        cbRDIF.Checked = EZP.Prefs.cbRDIF
        cbRUSD.Checked = EZP.Prefs.cbRUSD

        ' TBAT, TOAT and TMARK sit between the R group and the second L run, and read fields of
        ' the same names.
        cbTBAT.Checked = EZP.Prefs.cbTBAT
        cbTOAT.Checked = EZP.Prefs.cbTOAT
        cbTMARK.Checked = EZP.Prefs.cbTMARK

        ' This second L run holds E and C boxes 7 to 9 and the L boxes of the remaining channels.
        ' The R run below mirrors it.
        cbLE7.Checked = EZP.Prefs.cbLE7
        cbLE8.Checked = EZP.Prefs.cbLE8
        cbLE9.Checked = EZP.Prefs.cbLE9
        cbLC7.Checked = EZP.Prefs.cbLC7
        cbLC8.Checked = EZP.Prefs.cbLC8
        cbLC9.Checked = EZP.Prefs.cbLC9
        cbLFF2.Checked = EZP.Prefs.cbLFF2
        cbTLFL.Checked = EZP.Prefs.cbTLFL
        cbLFL2.Checked = EZP.Prefs.cbLFL2
        cbLFL3.Checked = EZP.Prefs.cbLFL3
        cbLOILP.Checked = EZP.Prefs.cbLOILP
        cbLIAT.Checked = EZP.Prefs.cbLIAT
        cbLFP.Checked = EZP.Prefs.cbLFP
        cbLHP.Checked = EZP.Prefs.cbLHP
        cbLNG.Checked = EZP.Prefs.cbLNG
        cbLNP.Checked = EZP.Prefs.cbLNP
        cbLTRQ.Checked = EZP.Prefs.cbLTRQ
        cbLITT.Checked = EZP.Prefs.cbLITT
        cbLHYD.Checked = EZP.Prefs.cbLHYD
        cbLHYD2.Checked = EZP.Prefs.cbLHYD2

        ' This mirrors the L run above, with the L in each name replaced by R, so cbLFF2 pairs
        ' with cbRFF2 and cbTLFL with cbTRFL.
        cbRE7.Checked = EZP.Prefs.cbRE7
        cbRE8.Checked = EZP.Prefs.cbRE8
        cbRE9.Checked = EZP.Prefs.cbRE9
        cbRC7.Checked = EZP.Prefs.cbRC7
        cbRC8.Checked = EZP.Prefs.cbRC8
        cbRC9.Checked = EZP.Prefs.cbRC9
        cbRFF2.Checked = EZP.Prefs.cbRFF2
        cbTRFL.Checked = EZP.Prefs.cbTRFL
        cbRFL2.Checked = EZP.Prefs.cbRFL2
        cbRFL3.Checked = EZP.Prefs.cbRFL3
        cbROILP.Checked = EZP.Prefs.cbROILP
        cbRIAT.Checked = EZP.Prefs.cbRIAT
        cbRFP.Checked = EZP.Prefs.cbRFP
        cbRHP.Checked = EZP.Prefs.cbRHP
        cbRNG.Checked = EZP.Prefs.cbRNG
        cbRNP.Checked = EZP.Prefs.cbRNP
        cbRTRQ.Checked = EZP.Prefs.cbRTRQ
        cbRITT.Checked = EZP.Prefs.cbRITT
        cbRHYD.Checked = EZP.Prefs.cbRHYD
        cbRHYD2.Checked = EZP.Prefs.cbRHYD2

        ' cbTBAT2, cbAMP and cbTAMP2 are the last checkboxes. Everything after this is a selector
        ' or a text box.
        cbTBAT2.Checked = EZP.Prefs.cbTBAT2
        cbAMP.Checked = EZP.Prefs.cbAMP
        cbTAMP2.Checked = EZP.Prefs.cbTAMP2

        ' Selectors for the L channels load after all L and R boxes, so a CheckedChanged handler
        ' on any L or R box still sees these at their earlier values.
        LoadValue(nLT1Axis, EZP.Prefs.nLT1Axis)
        LoadValue(nLT2Axis, EZP.Prefs.nLT2Axis)
        LoadValue(nLCLDAxis, EZP.Prefs.nLCLDAxis)
        LoadValue(nLOILTAxis, EZP.Prefs.nLOILTAxis)
        LoadValue(nLCDTAxis, EZP.Prefs.nLCDTAxis)
        LoadValue(nLFFAxis, EZP.Prefs.nLFFAxis)
        LoadValue(nLMAPAxis, EZP.Prefs.nLMAPAxis)
        LoadValue(nLRPMAxis, EZP.Prefs.nLRPMAxis)
        LoadValue(nLDIFAxis, EZP.Prefs.nLDIFAxis)
        LoadValue(nLUSDAxis, EZP.Prefs.nLUSDAxis)
        ' The R selectors follow in the same channel order as the L ones just above.
        LoadValue(nRT1Axis, EZP.Prefs.nRT1Axis)
        LoadValue(nRT2Axis, EZP.Prefs.nRT2Axis)
        LoadValue(nRCLDAxis, EZP.Prefs.nRCLDAxis)
        LoadValue(nROILTAxis, EZP.Prefs.nROILTAxis)
        LoadValue(nRCDTAxis, EZP.Prefs.nRCDTAxis)
        LoadValue(nRFFAxis, EZP.Prefs.nRFFAxis)
        LoadValue(nRMAPAxis, EZP.Prefs.nRMAPAxis)
        LoadValue(nRRPMAxis, EZP.Prefs.nRRPMAxis)
        LoadValue(nRDIFAxis, EZP.Prefs.nRDIFAxis)
        LoadValue(nRUSDAxis, EZP.Prefs.nRUSDAxis)

        ' Selectors for the second L run and the T channels follow, one per control, each named
        ' like its checkbox with n and Axis in place of cb.
        LoadValue(nTBATAxis, EZP.Prefs.nTBATAxis)
        LoadValue(nTOATAxis, EZP.Prefs.nTOATAxis)
        LoadValue(nLFF2Axis, EZP.Prefs.nLFF2Axis)
        LoadValue(nTLFLAxis, EZP.Prefs.nTLFLAxis)
        LoadValue(nLFL2Axis, EZP.Prefs.nLFL2Axis)
        LoadValue(nLFL3Axis, EZP.Prefs.nLFL3Axis)
        LoadValue(nLOILPAxis, EZP.Prefs.nLOILPAxis)
        LoadValue(nLIATAxis, EZP.Prefs.nLIATAxis)
        LoadValue(nLFPAxis, EZP.Prefs.nLFPAxis)
        LoadValue(nLHPAxis, EZP.Prefs.nLHPAxis)
        LoadValue(nLNGAxis, EZP.Prefs.nLNGAxis)
        LoadValue(nLNPAxis, EZP.Prefs.nLNPAxis)
        LoadValue(nLTRQAxis, EZP.Prefs.nLTRQAxis)
        LoadValue(nLITTAxis, EZP.Prefs.nLITTAxis)
        LoadValue(nLHYDAxis, EZP.Prefs.nLHYDAxis)
        LoadValue(nLHYD2Axis, EZP.Prefs.nLHYD2Axis)

        ' These are the R counterparts of the second run, in the same order as the L selectors.
        LoadValue(nRFF2Axis, EZP.Prefs.nRFF2Axis)
        LoadValue(nTRFLAxis, EZP.Prefs.nTRFLAxis)
        LoadValue(nRFL2Axis, EZP.Prefs.nRFL2Axis)
        LoadValue(nRFL3Axis, EZP.Prefs.nRFL3Axis)
        LoadValue(nROILPAxis, EZP.Prefs.nROILPAxis)
        LoadValue(nRIATAxis, EZP.Prefs.nRIATAxis)
        LoadValue(nRFPAxis, EZP.Prefs.nRFPAxis)
        LoadValue(nRHPAxis, EZP.Prefs.nRHPAxis)
        LoadValue(nRNGAxis, EZP.Prefs.nRNGAxis)
        LoadValue(nRNPAxis, EZP.Prefs.nRNPAxis)
        LoadValue(nRTRQAxis, EZP.Prefs.nRTRQAxis)
        LoadValue(nRITTAxis, EZP.Prefs.nRITTAxis)
        LoadValue(nRHYDAxis, EZP.Prefs.nRHYDAxis)
        LoadValue(nRHYD2Axis, EZP.Prefs.nRHYD2Axis)


        LoadValue(nTBAT2Axis, EZP.Prefs.nTBAT2Axis)
        LoadValue(nAMPAxis, EZP.Prefs.nAMPAxis)
        LoadValue(nTAMP2Axis, EZP.Prefs.nAMP2Axis)

        ' The l and r pairs for EGT and CHT load from fields named exactly like their controls,
        ' unlike the two line-width selectors.
        LoadValue(lEGTAxis, EZP.Prefs.lEGTAxis)
        LoadValue(lCHTAxis, EZP.Prefs.lCHTAxis)

        LoadValue(rEGTAxis, EZP.Prefs.rEGTAxis)
        LoadValue(rCHTAxis, EZP.Prefs.rCHTAxis)

        ' Like sLineWidth, tLineWidth reads a field whose name differs from the control's:
        ' Prefs.TLineThickness.
        LoadValue(tLineWidth, EZP.Prefs.TLineThickness)

        'Graphing axis ranges widths
        LoadText(txtMax1, EZP.Prefs.txtMax1)
        ' Each range is loaded with Max before Min, and this method never compares the two. A
        ' saved Min that is above its Max reaches the boxes unchanged.
        LoadText(txtMin1, EZP.Prefs.txtMin1)
        ' Ranges 1 to 4 each load as a Max and Min pair. LoadText gets the box and the stored
        ' text, so any handling of empty text is up to that helper.
        LoadText(txtMax2, EZP.Prefs.txtMax2)
        LoadText(txtMin2, EZP.Prefs.txtMin2)
        LoadText(txtMax3, EZP.Prefs.txtMax3)
        LoadText(txtMin3, EZP.Prefs.txtMin3)
        LoadText(txtMax4, EZP.Prefs.txtMax4)
        ' This is the last step, so a handler fired here sees every other control already loaded.
        LoadText(txtMin4, EZP.Prefs.txtMin4)
    End Sub
End Class
End Namespace
