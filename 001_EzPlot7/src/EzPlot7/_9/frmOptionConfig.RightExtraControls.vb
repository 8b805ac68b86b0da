' Declares control fields for part of the frmOptionConfig options form. Because the class is
' Partial, these fields join the members declared in its other parts to form one type. Most
' controls come in sets that share a name suffix: a NumericUpDown ending in Axis, a CheckBox
' prefixed cb and a Button prefixed btn, such as nRHPAxis, cbRHP and btnRHP. Each field stays
' Nothing until code in the class creates and assigns a control, so using one before that raises a
' NullReferenceException. Friend access lets any code in the same assembly read or replace these
' fields.
Namespace EzPlot7._9
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With WithEvents, a method that has a Handles clause on this field is attached to whichever
    ''' Button the field holds. Assigning a different Button moves the handler to the new control,
    ''' and assigning Nothing detaches it.
    ''' </summary>
    Friend WithEvents btnLHYD As System.Windows.Forms.Button
    ''' <summary>
    ''' The Axis fields are NumericUpDown controls. Their Value is a Decimal kept between the
    ''' control's Minimum and Maximum, so code that uses it as an integer must convert it first.
    ''' </summary>
    Friend WithEvents nLITTAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents nRFL3Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnRFL3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Checked is a Boolean, and each change to it raises CheckedChanged, which a Handles clause on
    ''' this field can catch.
    ''' </summary>
    Friend WithEvents cbROILP As System.Windows.Forms.CheckBox
    Friend WithEvents btnROILP As System.Windows.Forms.Button
    Friend WithEvents nRNGAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbRTRQ As System.Windows.Forms.CheckBox
    Friend WithEvents btnRTRQ As System.Windows.Forms.Button
    Friend WithEvents nRNPAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbRNP As System.Windows.Forms.CheckBox
    Friend WithEvents btnRNP As System.Windows.Forms.Button
    Friend WithEvents cbRNG As System.Windows.Forms.CheckBox
    Friend WithEvents btnRNG As System.Windows.Forms.Button
    Friend WithEvents nRHPAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbRHP As System.Windows.Forms.CheckBox
    Friend WithEvents btnRHP As System.Windows.Forms.Button
    Friend WithEvents nRFPAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbRFP As System.Windows.Forms.CheckBox
    Friend WithEvents btnRFP As System.Windows.Forms.Button
    Friend WithEvents nRIATAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbRIAT As System.Windows.Forms.CheckBox
    Friend WithEvents nRTRQAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents nRHYDAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbRHYD As System.Windows.Forms.CheckBox
    Friend WithEvents btnRHYD As System.Windows.Forms.Button
    Friend WithEvents nRITTAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbRITT As System.Windows.Forms.CheckBox
    Friend WithEvents btnRITT As System.Windows.Forms.Button
    Friend WithEvents nRHYD2Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbRHYD2 As System.Windows.Forms.CheckBox
    Friend WithEvents nTAMP2Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbTAMP2 As System.Windows.Forms.CheckBox
    Friend WithEvents nAMPAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbAMP As System.Windows.Forms.CheckBox
    Friend WithEvents btnAMP As System.Windows.Forms.Button
    Friend WithEvents btnRIAT As System.Windows.Forms.Button
    Friend WithEvents btnRHYD2 As System.Windows.Forms.Button
    Friend WithEvents btnTAMP2 As System.Windows.Forms.Button
    Friend WithEvents nTBAT2Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbTBAT2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnTBAT2 As System.Windows.Forms.Button
    Friend WithEvents nROILPAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each numbered Panel is declared next to a NumericUpDown, Label, CheckBox and Button that
    ''' share one suffix. This pattern covers the VFQ, OFQ and HFQ sets, numbered 1 and 2.
    ''' </summary>
    Friend WithEvents Panel95 As System.Windows.Forms.Panel
    Friend WithEvents nVFQ1Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cbVFQ1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnVFQ1 As System.Windows.Forms.Button
    Friend WithEvents Panel96 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cbVFQ2 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel97 As System.Windows.Forms.Panel
    Friend WithEvents nOFQ1Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cbOFQ1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnOFQ1 As System.Windows.Forms.Button
    Friend WithEvents Panel98 As System.Windows.Forms.Panel
    Friend WithEvents nOFQ2Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cbOFQ2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnOFQ2 As System.Windows.Forms.Button
    Friend WithEvents Panel99 As System.Windows.Forms.Panel
    Friend WithEvents nHFQ1Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cbHFQ1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnHFQ1 As System.Windows.Forms.Button
    Friend WithEvents Panel100 As System.Windows.Forms.Panel
    Friend WithEvents nHFQ2Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cbHFQ2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnHFQ2 As System.Windows.Forms.Button
    ''' <summary>
    ''' This button belongs to the VFQ2 set by its name, not by where it is declared. The order of
    ''' field declarations has no effect on layout or tab order, which come from control properties
    ''' such as TabIndex and from the order in which controls are added.
    ''' </summary>
    Friend WithEvents btnVFQ2 As System.Windows.Forms.Button

End Class
End Namespace
