' Declares the WinForms control fields for this partial form, mostly in sets of a Panel, Label,
' CheckBox, Button and NumericUpDown sharing a suffix such as LAUX, FF2 or HYD2. Friend WithEvents
' lets handlers elsewhere in frmOptionConfig bind to these controls with Handles clauses. Each
' field is Nothing until assigned, so using one earlier throws NullReferenceException.
Namespace EzPlot7._9
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' nVFQ2Axis is declared alone here, without a Panel, Label, CheckBox or Button beside it.
    ''' </summary>
    Friend WithEvents nVFQ2Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel101 As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cbLAUX As System.Windows.Forms.CheckBox
    Friend WithEvents btnLAUX As System.Windows.Forms.Button
    Friend WithEvents Panel102 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cbRAUX As System.Windows.Forms.CheckBox
    Friend WithEvents btnRAUX As System.Windows.Forms.Button
    ''' <summary>
    ''' The LAUX and RAUX numeric controls are declared here, after both of their panel sets.
    ''' </summary>
    Friend WithEvents nLAUXAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents nRAUXAxis As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' btnMark is the only Button here whose name does not match any set's suffix.
    ''' </summary>
    Friend WithEvents btnMark As System.Windows.Forms.Button
    Friend WithEvents Panel103 As System.Windows.Forms.Panel
    Friend WithEvents nFF2Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cbFF2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnFF2 As System.Windows.Forms.Button
    Friend WithEvents Panel104 As System.Windows.Forms.Panel
    Friend WithEvents nUSD2Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cbUSD2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnUSD2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite its Axis-style name, nHDY1Axis is a Panel; the HYD1 NumericUpDown is nHYD1Axis.
    ''' </summary>
    Friend WithEvents nHDY1Axis As System.Windows.Forms.Panel
    Friend WithEvents nHYD1Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents cbHYD1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnHYD1 As System.Windows.Forms.Button
    Friend WithEvents Panel106 As System.Windows.Forms.Panel
    Friend WithEvents nHYD2Axis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents cbHYD2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnHYD2 As System.Windows.Forms.Button
#End Region

End Class
End Namespace
