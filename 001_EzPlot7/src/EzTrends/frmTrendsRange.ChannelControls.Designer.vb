Namespace EzTrends
Partial Class frmTrendsRange
    Inherits System.Windows.Forms.Form

    Friend WithEvents OILTAvg As System.Windows.Forms.CheckBox
    Friend WithEvents OILTMax As System.Windows.Forms.CheckBox
    Friend WithEvents MAPAvg As System.Windows.Forms.CheckBox
    Friend WithEvents MAPMax As System.Windows.Forms.CheckBox
    Friend WithEvents FFAvg As System.Windows.Forms.CheckBox
    Friend WithEvents FFMax As System.Windows.Forms.CheckBox
    Friend WithEvents DIFAvg As System.Windows.Forms.CheckBox
    Friend WithEvents DIFMax As System.Windows.Forms.CheckBox
    Friend WithEvents CDTAvg As System.Windows.Forms.CheckBox
    Friend WithEvents CDTMax As System.Windows.Forms.CheckBox
    Friend WithEvents CLDAvg As System.Windows.Forms.CheckBox
    Friend WithEvents CLDMax As System.Windows.Forms.CheckBox
    Friend WithEvents TITsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents TITsMax As System.Windows.Forms.CheckBox
    Friend WithEvents CHTsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents CHTsMax As System.Windows.Forms.CheckBox
    Friend WithEvents EGTsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents EGTsMax As System.Windows.Forms.CheckBox
    Friend WithEvents FltLabelR As System.Windows.Forms.TextBox
    Friend WithEvents AxiPlotX2 As AxiPlotLibrary.AxiPlotX
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblAircraftID As System.Windows.Forms.Label
    Friend WithEvents btnClearR As System.Windows.Forms.Button
    Friend WithEvents REGTs As System.Windows.Forms.Label
    Friend WithEvents RCHTs As System.Windows.Forms.Label
    Friend WithEvents RTITs As System.Windows.Forms.Label
    Friend WithEvents RCLD As System.Windows.Forms.Label
    Friend WithEvents RFF As System.Windows.Forms.Label
    Friend WithEvents RMAP As System.Windows.Forms.Label
    Friend WithEvents RDIF As System.Windows.Forms.Label
    Friend WithEvents RUSD As System.Windows.Forms.Label
    Friend WithEvents ROILT As System.Windows.Forms.Label
    Friend WithEvents RCDT As System.Windows.Forms.Label
    Friend WithEvents RRPM As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RRPMAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RRPMMax As System.Windows.Forms.CheckBox
    Friend WithEvents RCDTAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RCDTMax As System.Windows.Forms.CheckBox
    Friend WithEvents ROILTAvg As System.Windows.Forms.CheckBox
    Friend WithEvents ROILTMax As System.Windows.Forms.CheckBox
    Friend WithEvents RUSDAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RUSDMax As System.Windows.Forms.CheckBox
    Friend WithEvents RDIFAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RDIFMax As System.Windows.Forms.CheckBox
    Friend WithEvents RMAPAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RMAPMax As System.Windows.Forms.CheckBox
End Class
End Namespace
