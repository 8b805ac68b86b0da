' Designer-generated half of a Windows Forms window with these inputs: a date range, an aircraft
' text box, a report choice and a numeric duration. It also declares analyze, clear and export
' buttons, a three-page tab control, an AxiPlotX plot, a data grid and paired check boxes per
' parameter. The constructor calls InitializeComponent, and Dispose releases the designer's
' component container before the base form disposes. Beside the controls, the class holds a public
' ArrayList and unit integer, plus private index, plot and coordinate fields.
Namespace EzTrends
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTrendsRange
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first so the designer-declared control fields are set up before any
    ''' other construction code could use them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees MyBase.Dispose still runs if disposing the component container
        ' throws, so the form's own handle and resources are always released.
        Try
            ' When disposing is False the call comes from finalization, where managed objects must
            ' not be touched; the Nothing check covers a form whose designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls with Handles clauses; assigning a
    ''' different control to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAnalyze As System.Windows.Forms.Button
    Friend WithEvents cboReportData As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents valDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents EndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents StartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAircraft As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents AxiPlotX1 As AxiPlotLibrary.AxiPlotX
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents FltLabel As System.Windows.Forms.TextBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents EGTs As System.Windows.Forms.Label
    Friend WithEvents CHTs As System.Windows.Forms.Label
    Friend WithEvents TITs As System.Windows.Forms.Label
    Friend WithEvents CDT As System.Windows.Forms.Label
    Friend WithEvents CLD As System.Windows.Forms.Label
    Friend WithEvents DIF As System.Windows.Forms.Label
    Friend WithEvents FF As System.Windows.Forms.Label
    Friend WithEvents MAP As System.Windows.Forms.Label
    Friend WithEvents OILT As System.Windows.Forms.Label
    Friend WithEvents RPM As System.Windows.Forms.Label
    Friend WithEvents USD As System.Windows.Forms.Label
    Friend WithEvents BAT As System.Windows.Forms.Label
    Friend WithEvents OAT As System.Windows.Forms.Label
    Friend WithEvents HP As System.Windows.Forms.Label
    Friend WithEvents ITT As System.Windows.Forms.Label
    Friend WithEvents TORQ As System.Windows.Forms.Label
    Friend WithEvents NG As System.Windows.Forms.Label
    Friend WithEvents NP As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The check boxes come in Avg/Max pairs, one pair per parameter, though the pair order is not
    ''' uniform: REGTsMax is declared before REGTsAvg.
    ''' </summary>
    Friend WithEvents NPAvg As System.Windows.Forms.CheckBox
    Friend WithEvents NPMax As System.Windows.Forms.CheckBox
    Friend WithEvents NGAvg As System.Windows.Forms.CheckBox
    Friend WithEvents NGMax As System.Windows.Forms.CheckBox
    Friend WithEvents TORQAvg As System.Windows.Forms.CheckBox
    Friend WithEvents TORQMax As System.Windows.Forms.CheckBox
    Friend WithEvents ITTAvg As System.Windows.Forms.CheckBox
    Friend WithEvents ITTMax As System.Windows.Forms.CheckBox
    Friend WithEvents HPAvg As System.Windows.Forms.CheckBox
    Friend WithEvents HPMax As System.Windows.Forms.CheckBox
    Friend WithEvents OATAvg As System.Windows.Forms.CheckBox
    Friend WithEvents OATMax As System.Windows.Forms.CheckBox
    Friend WithEvents BATAvg As System.Windows.Forms.CheckBox
    Friend WithEvents BATMax As System.Windows.Forms.CheckBox
    Friend WithEvents USDAvg As System.Windows.Forms.CheckBox
    Friend WithEvents USDMax As System.Windows.Forms.CheckBox
    Friend WithEvents RPMAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RPMMax As System.Windows.Forms.CheckBox
    Friend WithEvents RFFAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RFFMax As System.Windows.Forms.CheckBox
    Friend WithEvents RCLDAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RCLDMax As System.Windows.Forms.CheckBox
    Friend WithEvents RTITsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RTITsMax As System.Windows.Forms.CheckBox
    Friend WithEvents RCHTsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents RCHTsMax As System.Windows.Forms.CheckBox
    Friend WithEvents REGTsMax As System.Windows.Forms.CheckBox
    Friend WithEvents REGTsAvg As System.Windows.Forms.CheckBox
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents dgvTrendsSheet As System.Windows.Forms.DataGridView
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents lblReportType As System.Windows.Forms.Label
    Friend WithEvents lblMiniDuration As System.Windows.Forms.Label

    ''' <summary>
    ''' An untyped ArrayList stores its items as Object, so code reading trends_flt must cast each
    ''' element; being Public, other classes can replace or fill it directly.
    ''' </summary>
    Public trends_flt As ArrayList
    Public fUnit As Integer
    ''' <summary>
    ''' Dim at class level makes pre_idx and pre_obj Private to this form, and pre_idx starts at
    ''' 1000 instead of the default 0.
    ''' </summary>
    Dim pre_idx As Integer = 1000
    ' The plot that pre_idx belongs to.
    Dim pre_obj As Object

    ''' <summary>
    ''' A single Dim declares all four as Private Integer fields, each starting at 0 until assigned.
    ''' </summary>
    Dim label_x, label_y, labelR_x, labelR_y As Integer

End Class
End Namespace
