' Declares the checkbox, label and panel controls of the frmNTrendsRange form as fields of a
' partial Windows Forms class, with no logic of its own. Each field is Friend, so any code in the
' same assembly can read or replace it. Each is also WithEvents, so methods of the class can
' attach to the control's events through Handles clauses. Option Strict Off lets code in this file
' use late binding and implicit narrowing conversions.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Namespace EzPlot7._9
Partial Public Class frmNTrendsRange
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' None of these fields is created here, so each holds Nothing until a control is assigned to
    ''' it, and using one before then throws a NullReferenceException. Assigning a different control
    ''' to a WithEvents field moves every Handles subscription from the old control to the new one.
    ''' </summary>
    Friend WithEvents EGTsMax As System.Windows.Forms.CheckBox
    Friend WithEvents NP As System.Windows.Forms.Label
    Friend WithEvents NG As System.Windows.Forms.Label
    Friend WithEvents TORQ As System.Windows.Forms.Label
    Friend WithEvents ITT As System.Windows.Forms.Label
    Friend WithEvents HP As System.Windows.Forms.Label
    Friend WithEvents OAT As System.Windows.Forms.Label
    Friend WithEvents BAT As System.Windows.Forms.Label
    Friend WithEvents USD As System.Windows.Forms.Label
    Friend WithEvents RPM As System.Windows.Forms.Label
    Friend WithEvents OILT As System.Windows.Forms.Label
    Friend WithEvents MAP As System.Windows.Forms.Label
    Friend WithEvents FF As System.Windows.Forms.Label
    ''' <summary>
    ''' Checkboxes carry the name of a label plus a Max or Avg suffix. That pairing exists only in
    ''' the names: no field links a checkbox to its label, so any code relating them must do so
    ''' itself.
    ''' </summary>
    Friend WithEvents DIFMax As System.Windows.Forms.CheckBox
    Friend WithEvents FFMax As System.Windows.Forms.CheckBox
    Friend WithEvents MAPMax As System.Windows.Forms.CheckBox
    Friend WithEvents OILTMax As System.Windows.Forms.CheckBox
    Friend WithEvents RPMMax As System.Windows.Forms.CheckBox
    Friend WithEvents USDMax As System.Windows.Forms.CheckBox
    Friend WithEvents BATMax As System.Windows.Forms.CheckBox
    Friend WithEvents OATMax As System.Windows.Forms.CheckBox
    Friend WithEvents HPMax As System.Windows.Forms.CheckBox
    Friend WithEvents ITTMax As System.Windows.Forms.CheckBox
    Friend WithEvents TORQMax As System.Windows.Forms.CheckBox
    Friend WithEvents NGMax As System.Windows.Forms.CheckBox
    Friend WithEvents NPMax As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Renaming any of these fields breaks each Handles clause that names it, because Visual Basic
    ''' binds those clauses by field name.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Fields whose names begin with R form a second set that follows the same pattern of labels
    ''' and Max or Avg checkboxes.
    ''' </summary>
    Friend WithEvents REGTsMax As System.Windows.Forms.CheckBox
    Friend WithEvents REGTsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents REGTs As System.Windows.Forms.Label
    Friend WithEvents RCHTs As System.Windows.Forms.Label
    Friend WithEvents RCHTsMax As System.Windows.Forms.CheckBox
    Friend WithEvents RTITs As System.Windows.Forms.Label
    Friend WithEvents RCLD As System.Windows.Forms.Label
    Friend WithEvents RFF As System.Windows.Forms.Label
    Friend WithEvents RMAP As System.Windows.Forms.Label
    Friend WithEvents RDIF As System.Windows.Forms.Label
    Friend WithEvents RUSD As System.Windows.Forms.Label
    Friend WithEvents ROILT As System.Windows.Forms.Label
    Friend WithEvents RCDT As System.Windows.Forms.Label
    Friend WithEvents RRPM As System.Windows.Forms.Label
    Friend WithEvents RCHTsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RTITsMax As System.Windows.Forms.CheckBox
    Friend WithEvents RTITsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RCLDMax As System.Windows.Forms.CheckBox
    Friend WithEvents RCLDAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RFFMax As System.Windows.Forms.CheckBox
    Friend WithEvents RFFAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RMAPMax As System.Windows.Forms.CheckBox
    Friend WithEvents RMAPAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RDIFMax As System.Windows.Forms.CheckBox
    Friend WithEvents RDIFAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RUSDMax As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The order of these declarations has no effect on on-screen layout or tab order, which come
    ''' from the Location and TabIndex values set on each control.
    ''' </summary>
    Friend WithEvents NPAvg As System.Windows.Forms.CheckBox
    Friend WithEvents TORQAvg As System.Windows.Forms.CheckBox
    Friend WithEvents ITTAvg As System.Windows.Forms.CheckBox
    Friend WithEvents HPAvg As System.Windows.Forms.CheckBox
    Friend WithEvents OATAvg As System.Windows.Forms.CheckBox
    Friend WithEvents BATAvg As System.Windows.Forms.CheckBox
    Friend WithEvents USDAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RPMAvg As System.Windows.Forms.CheckBox
End Class
End Namespace
