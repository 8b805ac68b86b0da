Namespace EzPlot7._9
Partial Class frmNTrendsRange
    Inherits System.Windows.Forms.Form

    Friend WithEvents OILTAvg As System.Windows.Forms.CheckBox
    Friend WithEvents MAPAvg As System.Windows.Forms.CheckBox
    Friend WithEvents FFAvg As System.Windows.Forms.CheckBox
    Friend WithEvents DIFAvg As System.Windows.Forms.CheckBox
    Friend WithEvents CDTAvg As System.Windows.Forms.CheckBox
    Friend WithEvents CLDAvg As System.Windows.Forms.CheckBox
    Friend WithEvents TITsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents CHTsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents EGTsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RUSDAvg As System.Windows.Forms.CheckBox
    Friend WithEvents ROILTMax As System.Windows.Forms.CheckBox
    Friend WithEvents ROILTAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RCDTMax As System.Windows.Forms.CheckBox
    Friend WithEvents RCDTAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RRPMMax As System.Windows.Forms.CheckBox
    Friend WithEvents RRPMAvg As System.Windows.Forms.CheckBox
    Friend WithEvents NGAvg As System.Windows.Forms.CheckBox

    Friend WithEvents AxiPlotX1 As AxiPlotLibrary.AxiPlotX
    Friend WithEvents AxiPlotX2 As AxiPlotLibrary.AxiPlotX
    Friend WithEvents CDT As System.Windows.Forms.Label
    Friend WithEvents CLD As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents FltLabel As System.Windows.Forms.TextBox
    Friend WithEvents FltLabelR As System.Windows.Forms.TextBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnClearR As System.Windows.Forms.Button
End Class
End Namespace
