Namespace EzTrends
Partial Class frmOptionConfig
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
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
	Friend WithEvents btnVFQ2 As System.Windows.Forms.Button
    Friend WithEvents Panel101 As System.Windows.Forms.Panel
    Friend WithEvents nLAUXAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cbLAUX As System.Windows.Forms.CheckBox
    Friend WithEvents btnLAUX As System.Windows.Forms.Button
    Friend WithEvents Panel102 As System.Windows.Forms.Panel
    Friend WithEvents nRAUXAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cbRAUX As System.Windows.Forms.CheckBox
    Friend WithEvents btnRAUX As System.Windows.Forms.Button
    Friend WithEvents nVFQ2Axis As System.Windows.Forms.NumericUpDown
#End Region
End Class
End Namespace
