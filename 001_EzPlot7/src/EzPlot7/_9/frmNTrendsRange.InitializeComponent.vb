Option Strict Off
Option Explicit On

Imports ADODB
Imports stdole
Namespace EzPlot7._9
Partial Public Class frmNTrendsRange
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNTrendsRange))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnAnalyze = New System.Windows.Forms.Button
        Me.cboReportData = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.valDuration = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.EndDate = New System.Windows.Forms.DateTimePicker
        Me.StartDate = New System.Windows.Forms.DateTimePicker
        Me.txtAircraft = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnExport = New System.Windows.Forms.Button
        Me.Trendssheet = New AxOWC.AxSpreadsheet
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnClear = New System.Windows.Forms.Button
        Me.FltLabel = New System.Windows.Forms.TextBox
        Me.AxiPlotX1 = New AxiPlotLibrary.AxiPlotX
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.NPAvg = New System.Windows.Forms.CheckBox
        Me.NPMax = New System.Windows.Forms.CheckBox
        Me.NGAvg = New System.Windows.Forms.CheckBox
        Me.NGMax = New System.Windows.Forms.CheckBox
        Me.TORQAvg = New System.Windows.Forms.CheckBox
        Me.TORQMax = New System.Windows.Forms.CheckBox
        Me.ITTAvg = New System.Windows.Forms.CheckBox
        Me.ITTMax = New System.Windows.Forms.CheckBox
        Me.HPAvg = New System.Windows.Forms.CheckBox
        Me.HPMax = New System.Windows.Forms.CheckBox
        Me.OATAvg = New System.Windows.Forms.CheckBox
        Me.OATMax = New System.Windows.Forms.CheckBox
        Me.BATAvg = New System.Windows.Forms.CheckBox
        Me.BATMax = New System.Windows.Forms.CheckBox
        Me.USDAvg = New System.Windows.Forms.CheckBox
        Me.USDMax = New System.Windows.Forms.CheckBox
        Me.RPMAvg = New System.Windows.Forms.CheckBox
        Me.RPMMax = New System.Windows.Forms.CheckBox
        Me.OILTAvg = New System.Windows.Forms.CheckBox
        Me.OILTMax = New System.Windows.Forms.CheckBox
        Me.MAPAvg = New System.Windows.Forms.CheckBox
        Me.MAPMax = New System.Windows.Forms.CheckBox
        Me.FFAvg = New System.Windows.Forms.CheckBox
        Me.FFMax = New System.Windows.Forms.CheckBox
        Me.DIFAvg = New System.Windows.Forms.CheckBox
        Me.DIFMax = New System.Windows.Forms.CheckBox
        Me.CDTAvg = New System.Windows.Forms.CheckBox
        Me.CDTMax = New System.Windows.Forms.CheckBox
        Me.CLDAvg = New System.Windows.Forms.CheckBox
        Me.CLDMax = New System.Windows.Forms.CheckBox
        Me.TITsAvg = New System.Windows.Forms.CheckBox
        Me.TITsMax = New System.Windows.Forms.CheckBox
        Me.CHTsAvg = New System.Windows.Forms.CheckBox
        Me.CHTsMax = New System.Windows.Forms.CheckBox
        Me.EGTsAvg = New System.Windows.Forms.CheckBox
        Me.EGTsMax = New System.Windows.Forms.CheckBox
        Me.EGTs = New System.Windows.Forms.Label
        Me.CHTs = New System.Windows.Forms.Label
        Me.TITs = New System.Windows.Forms.Label
        Me.CDT = New System.Windows.Forms.Label
        Me.CLD = New System.Windows.Forms.Label
        Me.DIF = New System.Windows.Forms.Label
        Me.FF = New System.Windows.Forms.Label
        Me.MAP = New System.Windows.Forms.Label
        Me.OILT = New System.Windows.Forms.Label
        Me.RPM = New System.Windows.Forms.Label
        Me.USD = New System.Windows.Forms.Label
        Me.BAT = New System.Windows.Forms.Label
        Me.OAT = New System.Windows.Forms.Label
        Me.HP = New System.Windows.Forms.Label
        Me.ITT = New System.Windows.Forms.Label
        Me.TORQ = New System.Windows.Forms.Label
        Me.NG = New System.Windows.Forms.Label
        Me.NP = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btnClearR = New System.Windows.Forms.Button
        Me.FltLabelR = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RRPMAvg = New System.Windows.Forms.CheckBox
        Me.RRPMMax = New System.Windows.Forms.CheckBox
        Me.RCDTAvg = New System.Windows.Forms.CheckBox
        Me.RCDTMax = New System.Windows.Forms.CheckBox
        Me.ROILTAvg = New System.Windows.Forms.CheckBox
        Me.ROILTMax = New System.Windows.Forms.CheckBox
        Me.RUSDAvg = New System.Windows.Forms.CheckBox
        Me.RUSDMax = New System.Windows.Forms.CheckBox
        Me.RDIFAvg = New System.Windows.Forms.CheckBox
        Me.RDIFMax = New System.Windows.Forms.CheckBox
        Me.RMAPAvg = New System.Windows.Forms.CheckBox
        Me.RMAPMax = New System.Windows.Forms.CheckBox
        Me.RFFAvg = New System.Windows.Forms.CheckBox
        Me.RFFMax = New System.Windows.Forms.CheckBox
        Me.RCLDAvg = New System.Windows.Forms.CheckBox
        Me.RCLDMax = New System.Windows.Forms.CheckBox
        Me.RTITsAvg = New System.Windows.Forms.CheckBox
        Me.RTITsMax = New System.Windows.Forms.CheckBox
        Me.RCHTsAvg = New System.Windows.Forms.CheckBox
        Me.RCHTsMax = New System.Windows.Forms.CheckBox
        Me.REGTsMax = New System.Windows.Forms.CheckBox
        Me.REGTsAvg = New System.Windows.Forms.CheckBox
        Me.AxiPlotX2 = New AxiPlotLibrary.AxiPlotX
        Me.REGTs = New System.Windows.Forms.Label
        Me.RCHTs = New System.Windows.Forms.Label
        Me.RTITs = New System.Windows.Forms.Label
        Me.RCLD = New System.Windows.Forms.Label
        Me.RFF = New System.Windows.Forms.Label
        Me.RMAP = New System.Windows.Forms.Label
        Me.RDIF = New System.Windows.Forms.Label
        Me.RUSD = New System.Windows.Forms.Label
        Me.ROILT = New System.Windows.Forms.Label
        Me.RCDT = New System.Windows.Forms.Label
        Me.RRPM = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.GroupBox1.SuspendLayout()
        CType(Me.valDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Trendssheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.AxiPlotX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.AxiPlotX2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnAnalyze)
        Me.GroupBox1.Controls.Add(Me.cboReportData)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.valDuration)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.EndDate)
        Me.GroupBox1.Controls.Add(Me.StartDate)
        Me.GroupBox1.Controls.Add(Me.txtAircraft)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(672, 88)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Information"
        '
        'btnAnalyze
        '
        Me.btnAnalyze.Location = New System.Drawing.Point(440, 56)
        Me.btnAnalyze.Name = "btnAnalyze"
        Me.btnAnalyze.TabIndex = 10
        Me.btnAnalyze.Text = "Analyze"
        '
        'cboReportData
        '
        Me.cboReportData.Items.AddRange(New Object() {"All", "Max", "Min", "Avg"})
        Me.cboReportData.Location = New System.Drawing.Point(344, 56)
        Me.cboReportData.Name = "cboReportData"
        Me.cboReportData.Size = New System.Drawing.Size(56, 21)
        Me.cboReportData.TabIndex = 9
        Me.cboReportData.Text = "All"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(240, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Report Data Type"
        '
        'valDuration
        '
        Me.valDuration.DecimalPlaces = 1
        Me.valDuration.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.valDuration.Location = New System.Drawing.Point(344, 36)
        Me.valDuration.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.valDuration.Name = "valDuration"
        Me.valDuration.Size = New System.Drawing.Size(56, 20)
        Me.valDuration.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(240, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Min. Duration (Hr.)"
        '
        'EndDate
        '
        Me.EndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.EndDate.Location = New System.Drawing.Point(112, 56)
        Me.EndDate.Name = "EndDate"
        Me.EndDate.Size = New System.Drawing.Size(100, 20)
        Me.EndDate.TabIndex = 5
        '
        'StartDate
        '
        Me.StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.StartDate.Location = New System.Drawing.Point(112, 36)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.Size = New System.Drawing.Size(100, 20)
        Me.StartDate.TabIndex = 4
        '
        'txtAircraft
        '
        Me.txtAircraft.Location = New System.Drawing.Point(112, 16)
        Me.txtAircraft.Name = "txtAircraft"
        Me.txtAircraft.TabIndex = 3
        Me.txtAircraft.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Flight End Date"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Flight Start Date"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Aircraft ID"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(8, 92)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(672, 370)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnExport)
        Me.TabPage1.Controls.Add(Me.Trendssheet)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(664, 344)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Trends Report"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Location = New System.Drawing.Point(560, 16)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(72, 24)
        Me.btnExport.TabIndex = 2
        Me.btnExport.Text = "Export"
        '
        'Trendssheet
        '
        Me.Trendssheet.ContainingControl = Me
        Me.Trendssheet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Trendssheet.Enabled = True
        Me.Trendssheet.Location = New System.Drawing.Point(0, 0)
        Me.Trendssheet.Name = "Trendssheet"
        Me.Trendssheet.OcxState = CType(resources.GetObject("Trendssheet.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Trendssheet.Size = New System.Drawing.Size(664, 344)
        Me.Trendssheet.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnClear)
        Me.TabPage2.Controls.Add(Me.FltLabel)
        Me.TabPage2.Controls.Add(Me.AxiPlotX1)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.EGTs)
        Me.TabPage2.Controls.Add(Me.CHTs)
        Me.TabPage2.Controls.Add(Me.TITs)
        Me.TabPage2.Controls.Add(Me.CDT)
        Me.TabPage2.Controls.Add(Me.CLD)
        Me.TabPage2.Controls.Add(Me.DIF)
        Me.TabPage2.Controls.Add(Me.FF)
        Me.TabPage2.Controls.Add(Me.MAP)
        Me.TabPage2.Controls.Add(Me.OILT)
        Me.TabPage2.Controls.Add(Me.RPM)
        Me.TabPage2.Controls.Add(Me.USD)
        Me.TabPage2.Controls.Add(Me.BAT)
        Me.TabPage2.Controls.Add(Me.OAT)
        Me.TabPage2.Controls.Add(Me.HP)
        Me.TabPage2.Controls.Add(Me.ITT)
        Me.TabPage2.Controls.Add(Me.TORQ)
        Me.TabPage2.Controls.Add(Me.NG)
        Me.TabPage2.Controls.Add(Me.NP)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(664, 344)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Trends Chart"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(16, 320)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.TabIndex = 21
        Me.btnClear.Text = "Clear All"
        '
        'FltLabel
        '
        Me.FltLabel.BackColor = System.Drawing.SystemColors.Info
        Me.FltLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FltLabel.Location = New System.Drawing.Point(432, 8)
        Me.FltLabel.Name = "FltLabel"
        Me.FltLabel.ReadOnly = True
        Me.FltLabel.Size = New System.Drawing.Size(320, 20)
        Me.FltLabel.TabIndex = 20
        Me.FltLabel.Text = ""
        Me.FltLabel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FltLabel.Visible = False
        '
        'AxiPlotX1
        '
        Me.AxiPlotX1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxiPlotX1.ContainingControl = Me
        Me.AxiPlotX1.Enabled = True
        Me.AxiPlotX1.Location = New System.Drawing.Point(112, 2)
        Me.AxiPlotX1.Name = "AxiPlotX1"
        Me.AxiPlotX1.OcxState = CType(resources.GetObject("AxiPlotX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxiPlotX1.Size = New System.Drawing.Size(549, 340)
        Me.AxiPlotX1.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.NPAvg)
        Me.Panel1.Controls.Add(Me.NPMax)
        Me.Panel1.Controls.Add(Me.NGAvg)
        Me.Panel1.Controls.Add(Me.NGMax)
        Me.Panel1.Controls.Add(Me.TORQAvg)
        Me.Panel1.Controls.Add(Me.TORQMax)
        Me.Panel1.Controls.Add(Me.ITTAvg)
        Me.Panel1.Controls.Add(Me.ITTMax)
        Me.Panel1.Controls.Add(Me.HPAvg)
        Me.Panel1.Controls.Add(Me.HPMax)
        Me.Panel1.Controls.Add(Me.OATAvg)
        Me.Panel1.Controls.Add(Me.OATMax)
        Me.Panel1.Controls.Add(Me.BATAvg)
        Me.Panel1.Controls.Add(Me.BATMax)
        Me.Panel1.Controls.Add(Me.USDAvg)
        Me.Panel1.Controls.Add(Me.USDMax)
        Me.Panel1.Controls.Add(Me.RPMAvg)
        Me.Panel1.Controls.Add(Me.RPMMax)
        Me.Panel1.Controls.Add(Me.OILTAvg)
        Me.Panel1.Controls.Add(Me.OILTMax)
        Me.Panel1.Controls.Add(Me.MAPAvg)
        Me.Panel1.Controls.Add(Me.MAPMax)
        Me.Panel1.Controls.Add(Me.FFAvg)
        Me.Panel1.Controls.Add(Me.FFMax)
        Me.Panel1.Controls.Add(Me.DIFAvg)
        Me.Panel1.Controls.Add(Me.DIFMax)
        Me.Panel1.Controls.Add(Me.CDTAvg)
        Me.Panel1.Controls.Add(Me.CDTMax)
        Me.Panel1.Controls.Add(Me.CLDAvg)
        Me.Panel1.Controls.Add(Me.CLDMax)
        Me.Panel1.Controls.Add(Me.TITsAvg)
        Me.Panel1.Controls.Add(Me.TITsMax)
        Me.Panel1.Controls.Add(Me.CHTsAvg)
        Me.Panel1.Controls.Add(Me.CHTsMax)
        Me.Panel1.Controls.Add(Me.EGTsAvg)
        Me.Panel1.Controls.Add(Me.EGTsMax)
        Me.Panel1.Location = New System.Drawing.Point(40, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(72, 300)
        Me.Panel1.TabIndex = 0
        '
        'NPAvg
        '
        Me.NPAvg.Location = New System.Drawing.Point(48, 280)
        Me.NPAvg.Name = "NPAvg"
        Me.NPAvg.Size = New System.Drawing.Size(16, 16)
        Me.NPAvg.TabIndex = 55
        Me.NPAvg.Tag = "Avg"
        '
        'NPMax
        '
        Me.NPMax.Location = New System.Drawing.Point(16, 280)
        Me.NPMax.Name = "NPMax"
        Me.NPMax.Size = New System.Drawing.Size(16, 16)
        Me.NPMax.TabIndex = 54
        Me.NPMax.Tag = "Max"
        '
        'NGAvg
        '
        Me.NGAvg.Location = New System.Drawing.Point(48, 264)
        Me.NGAvg.Name = "NGAvg"
        Me.NGAvg.Size = New System.Drawing.Size(16, 16)
        Me.NGAvg.TabIndex = 53
        Me.NGAvg.Tag = "Avg"
        '
        'NGMax
        '
        Me.NGMax.Location = New System.Drawing.Point(16, 264)
        Me.NGMax.Name = "NGMax"
        Me.NGMax.Size = New System.Drawing.Size(16, 16)
        Me.NGMax.TabIndex = 52
        Me.NGMax.Tag = "Max"
        '
        'TORQAvg
        '
        Me.TORQAvg.Location = New System.Drawing.Point(48, 248)
        Me.TORQAvg.Name = "TORQAvg"
        Me.TORQAvg.Size = New System.Drawing.Size(16, 16)
        Me.TORQAvg.TabIndex = 51
        Me.TORQAvg.Tag = "Avg"
        '
        'TORQMax
        '
        Me.TORQMax.Location = New System.Drawing.Point(16, 248)
        Me.TORQMax.Name = "TORQMax"
        Me.TORQMax.Size = New System.Drawing.Size(16, 16)
        Me.TORQMax.TabIndex = 50
        Me.TORQMax.Tag = "Max"
        '
        'ITTAvg
        '
        Me.ITTAvg.Location = New System.Drawing.Point(48, 232)
        Me.ITTAvg.Name = "ITTAvg"
        Me.ITTAvg.Size = New System.Drawing.Size(16, 16)
        Me.ITTAvg.TabIndex = 49
        Me.ITTAvg.Tag = "Avg"
        '
        'ITTMax
        '
        Me.ITTMax.Location = New System.Drawing.Point(16, 232)
        Me.ITTMax.Name = "ITTMax"
        Me.ITTMax.Size = New System.Drawing.Size(16, 16)
        Me.ITTMax.TabIndex = 48
        Me.ITTMax.Tag = "Max"
        '
        'HPAvg
        '
        Me.HPAvg.Location = New System.Drawing.Point(48, 216)
        Me.HPAvg.Name = "HPAvg"
        Me.HPAvg.Size = New System.Drawing.Size(16, 16)
        Me.HPAvg.TabIndex = 47
        Me.HPAvg.Tag = "Avg"
        '
        'HPMax
        '
        Me.HPMax.Location = New System.Drawing.Point(16, 216)
        Me.HPMax.Name = "HPMax"
        Me.HPMax.Size = New System.Drawing.Size(16, 16)
        Me.HPMax.TabIndex = 46
        Me.HPMax.Tag = "Max"
        '
        'OATAvg
        '
        Me.OATAvg.Location = New System.Drawing.Point(48, 200)
        Me.OATAvg.Name = "OATAvg"
        Me.OATAvg.Size = New System.Drawing.Size(16, 16)
        Me.OATAvg.TabIndex = 45
        Me.OATAvg.Tag = "Avg"
        '
        'OATMax
        '
        Me.OATMax.Location = New System.Drawing.Point(16, 200)
        Me.OATMax.Name = "OATMax"
        Me.OATMax.Size = New System.Drawing.Size(16, 16)
        Me.OATMax.TabIndex = 44
        Me.OATMax.Tag = "Max"
        '
        'BATAvg
        '
        Me.BATAvg.Location = New System.Drawing.Point(48, 184)
        Me.BATAvg.Name = "BATAvg"
        Me.BATAvg.Size = New System.Drawing.Size(16, 16)
        Me.BATAvg.TabIndex = 43
        Me.BATAvg.Tag = "Avg"
        '
        'BATMax
        '
        Me.BATMax.Location = New System.Drawing.Point(16, 184)
        Me.BATMax.Name = "BATMax"
        Me.BATMax.Size = New System.Drawing.Size(16, 16)
        Me.BATMax.TabIndex = 42
        Me.BATMax.Tag = "Max"
        '
        'USDAvg
        '
        Me.USDAvg.Location = New System.Drawing.Point(48, 168)
        Me.USDAvg.Name = "USDAvg"
        Me.USDAvg.Size = New System.Drawing.Size(16, 16)
        Me.USDAvg.TabIndex = 41
        Me.USDAvg.Tag = "Avg"
        '
        'USDMax
        '
        Me.USDMax.Location = New System.Drawing.Point(16, 168)
        Me.USDMax.Name = "USDMax"
        Me.USDMax.Size = New System.Drawing.Size(16, 16)
        Me.USDMax.TabIndex = 40
        Me.USDMax.Tag = "Max"
        '
        'RPMAvg
        '
        Me.RPMAvg.Location = New System.Drawing.Point(48, 152)
        Me.RPMAvg.Name = "RPMAvg"
        Me.RPMAvg.Size = New System.Drawing.Size(16, 16)
        Me.RPMAvg.TabIndex = 39
        Me.RPMAvg.Tag = "Avg"
        '
        'RPMMax
        '
        Me.RPMMax.Location = New System.Drawing.Point(16, 152)
        Me.RPMMax.Name = "RPMMax"
        Me.RPMMax.Size = New System.Drawing.Size(16, 16)
        Me.RPMMax.TabIndex = 38
        Me.RPMMax.Tag = "Max"
        '
        'OILTAvg
        '
        Me.OILTAvg.Location = New System.Drawing.Point(48, 136)
        Me.OILTAvg.Name = "OILTAvg"
        Me.OILTAvg.Size = New System.Drawing.Size(16, 16)
        Me.OILTAvg.TabIndex = 37
        Me.OILTAvg.Tag = "Avg"
        '
        'OILTMax
        '
        Me.OILTMax.Location = New System.Drawing.Point(16, 136)
        Me.OILTMax.Name = "OILTMax"
        Me.OILTMax.Size = New System.Drawing.Size(16, 16)
        Me.OILTMax.TabIndex = 36
        Me.OILTMax.Tag = "Max"
        '
        'MAPAvg
        '
        Me.MAPAvg.Location = New System.Drawing.Point(48, 120)
        Me.MAPAvg.Name = "MAPAvg"
        Me.MAPAvg.Size = New System.Drawing.Size(16, 16)
        Me.MAPAvg.TabIndex = 35
        Me.MAPAvg.Tag = "Avg"
        '
        'MAPMax
        '
        Me.MAPMax.Location = New System.Drawing.Point(16, 120)
        Me.MAPMax.Name = "MAPMax"
        Me.MAPMax.Size = New System.Drawing.Size(16, 16)
        Me.MAPMax.TabIndex = 34
        Me.MAPMax.Tag = "Max"
        '
        'FFAvg
        '
        Me.FFAvg.Location = New System.Drawing.Point(48, 104)
        Me.FFAvg.Name = "FFAvg"
        Me.FFAvg.Size = New System.Drawing.Size(16, 16)
        Me.FFAvg.TabIndex = 33
        Me.FFAvg.Tag = "Avg"
        '
        'FFMax
        '
        Me.FFMax.Location = New System.Drawing.Point(16, 104)
        Me.FFMax.Name = "FFMax"
        Me.FFMax.Size = New System.Drawing.Size(16, 16)
        Me.FFMax.TabIndex = 32
        Me.FFMax.Tag = "Max"
        '
        'DIFAvg
        '
        Me.DIFAvg.Location = New System.Drawing.Point(48, 80)
        Me.DIFAvg.Name = "DIFAvg"
        Me.DIFAvg.Size = New System.Drawing.Size(16, 24)
        Me.DIFAvg.TabIndex = 31
        Me.DIFAvg.Tag = "Avg"
        '
        'DIFMax
        '
        Me.DIFMax.Location = New System.Drawing.Point(16, 80)
        Me.DIFMax.Name = "DIFMax"
        Me.DIFMax.Size = New System.Drawing.Size(16, 24)
        Me.DIFMax.TabIndex = 30
        Me.DIFMax.Tag = "Max"
        '
        'CDTAvg
        '
        Me.CDTAvg.Location = New System.Drawing.Point(48, 64)
        Me.CDTAvg.Name = "CDTAvg"
        Me.CDTAvg.Size = New System.Drawing.Size(16, 24)
        Me.CDTAvg.TabIndex = 29
        Me.CDTAvg.Tag = "Avg"
        '
        'CDTMax
        '
        Me.CDTMax.Location = New System.Drawing.Point(16, 64)
        Me.CDTMax.Name = "CDTMax"
        Me.CDTMax.Size = New System.Drawing.Size(16, 24)
        Me.CDTMax.TabIndex = 28
        Me.CDTMax.Tag = "Max"
        '
        'CLDAvg
        '
        Me.CLDAvg.Location = New System.Drawing.Point(48, 48)
        Me.CLDAvg.Name = "CLDAvg"
        Me.CLDAvg.Size = New System.Drawing.Size(16, 24)
        Me.CLDAvg.TabIndex = 27
        Me.CLDAvg.Tag = "Avg"
        '
        'CLDMax
        '
        Me.CLDMax.Location = New System.Drawing.Point(16, 48)
        Me.CLDMax.Name = "CLDMax"
        Me.CLDMax.Size = New System.Drawing.Size(16, 24)
        Me.CLDMax.TabIndex = 26
        Me.CLDMax.Tag = "Max"
        '
        'TITsAvg
        '
        Me.TITsAvg.Location = New System.Drawing.Point(48, 32)
        Me.TITsAvg.Name = "TITsAvg"
        Me.TITsAvg.Size = New System.Drawing.Size(16, 24)
        Me.TITsAvg.TabIndex = 25
        Me.TITsAvg.Tag = "Avg"
        '
        'TITsMax
        '
        Me.TITsMax.Location = New System.Drawing.Point(16, 32)
        Me.TITsMax.Name = "TITsMax"
        Me.TITsMax.Size = New System.Drawing.Size(16, 24)
        Me.TITsMax.TabIndex = 24
        Me.TITsMax.Tag = "Max"
        '
        'CHTsAvg
        '
        Me.CHTsAvg.Location = New System.Drawing.Point(48, 16)
        Me.CHTsAvg.Name = "CHTsAvg"
        Me.CHTsAvg.Size = New System.Drawing.Size(16, 24)
        Me.CHTsAvg.TabIndex = 23
        Me.CHTsAvg.Tag = "Avg"
        '
        'CHTsMax
        '
        Me.CHTsMax.Location = New System.Drawing.Point(16, 16)
        Me.CHTsMax.Name = "CHTsMax"
        Me.CHTsMax.Size = New System.Drawing.Size(16, 24)
        Me.CHTsMax.TabIndex = 22
        Me.CHTsMax.Tag = "Max"
        '
        'EGTsAvg
        '
        Me.EGTsAvg.Location = New System.Drawing.Point(48, 0)
        Me.EGTsAvg.Name = "EGTsAvg"
        Me.EGTsAvg.Size = New System.Drawing.Size(16, 24)
        Me.EGTsAvg.TabIndex = 21
        Me.EGTsAvg.Tag = "Avg"
        '
        'EGTsMax
        '
        Me.EGTsMax.Location = New System.Drawing.Point(16, 0)
        Me.EGTsMax.Name = "EGTsMax"
        Me.EGTsMax.Size = New System.Drawing.Size(16, 24)
        Me.EGTsMax.TabIndex = 20
        Me.EGTsMax.Tag = "Max"
        '
        'EGTs
        '
        Me.EGTs.Location = New System.Drawing.Point(8, 24)
        Me.EGTs.Name = "EGTs"
        Me.EGTs.Size = New System.Drawing.Size(40, 16)
        Me.EGTs.TabIndex = 0
        Me.EGTs.Text = "EGTs"
        '
        'CHTs
        '
        Me.CHTs.Location = New System.Drawing.Point(8, 40)
        Me.CHTs.Name = "CHTs"
        Me.CHTs.Size = New System.Drawing.Size(40, 16)
        Me.CHTs.TabIndex = 1
        Me.CHTs.Text = "CHTs"
        '
        'TITs
        '
        Me.TITs.Location = New System.Drawing.Point(8, 56)
        Me.TITs.Name = "TITs"
        Me.TITs.Size = New System.Drawing.Size(40, 16)
        Me.TITs.TabIndex = 2
        Me.TITs.Text = "TITs"
        '
        'CDT
        '
        Me.CDT.Location = New System.Drawing.Point(8, 88)
        Me.CDT.Name = "CDT"
        Me.CDT.Size = New System.Drawing.Size(40, 16)
        Me.CDT.TabIndex = 3
        Me.CDT.Text = "CDT"
        '
        'CLD
        '
        Me.CLD.Location = New System.Drawing.Point(8, 72)
        Me.CLD.Name = "CLD"
        Me.CLD.Size = New System.Drawing.Size(40, 16)
        Me.CLD.TabIndex = 4
        Me.CLD.Text = "CLD"
        '
        'DIF
        '
        Me.DIF.Location = New System.Drawing.Point(8, 104)
        Me.DIF.Name = "DIF"
        Me.DIF.Size = New System.Drawing.Size(40, 16)
        Me.DIF.TabIndex = 5
        Me.DIF.Text = "DIF"
        '
        'FF
        '
        Me.FF.Location = New System.Drawing.Point(8, 120)
        Me.FF.Name = "FF"
        Me.FF.Size = New System.Drawing.Size(40, 16)
        Me.FF.TabIndex = 6
        Me.FF.Text = "FF"
        '
        'MAP
        '
        Me.MAP.Location = New System.Drawing.Point(8, 136)
        Me.MAP.Name = "MAP"
        Me.MAP.Size = New System.Drawing.Size(40, 16)
        Me.MAP.TabIndex = 7
        Me.MAP.Text = "MAP"
        '
        'OILT
        '
        Me.OILT.Location = New System.Drawing.Point(8, 152)
        Me.OILT.Name = "OILT"
        Me.OILT.Size = New System.Drawing.Size(40, 16)
        Me.OILT.TabIndex = 8
        Me.OILT.Text = "OILT"
        '
        'RPM
        '
        Me.RPM.Location = New System.Drawing.Point(8, 168)
        Me.RPM.Name = "RPM"
        Me.RPM.Size = New System.Drawing.Size(40, 16)
        Me.RPM.TabIndex = 9
        Me.RPM.Text = "RPM"
        '
        'USD
        '
        Me.USD.Location = New System.Drawing.Point(8, 184)
        Me.USD.Name = "USD"
        Me.USD.Size = New System.Drawing.Size(40, 16)
        Me.USD.TabIndex = 10
        Me.USD.Text = "USD"
        '
        'BAT
        '
        Me.BAT.Location = New System.Drawing.Point(8, 200)
        Me.BAT.Name = "BAT"
        Me.BAT.Size = New System.Drawing.Size(40, 16)
        Me.BAT.TabIndex = 11
        Me.BAT.Text = "BAT"
        '
        'OAT
        '
        Me.OAT.Location = New System.Drawing.Point(8, 216)
        Me.OAT.Name = "OAT"
        Me.OAT.Size = New System.Drawing.Size(40, 16)
        Me.OAT.TabIndex = 12
        Me.OAT.Text = "OAT"
        '
        'HP
        '
        Me.HP.Location = New System.Drawing.Point(8, 232)
        Me.HP.Name = "HP"
        Me.HP.Size = New System.Drawing.Size(40, 16)
        Me.HP.TabIndex = 13
        Me.HP.Text = "HP"
        '
        'ITT
        '
        Me.ITT.Location = New System.Drawing.Point(8, 248)
        Me.ITT.Name = "ITT"
        Me.ITT.Size = New System.Drawing.Size(40, 16)
        Me.ITT.TabIndex = 14
        Me.ITT.Text = "ITT"
        '
        'TORQ
        '
        Me.TORQ.Location = New System.Drawing.Point(8, 264)
        Me.TORQ.Name = "TORQ"
        Me.TORQ.Size = New System.Drawing.Size(40, 16)
        Me.TORQ.TabIndex = 15
        Me.TORQ.Text = "TORQ"
        '
        'NG
        '
        Me.NG.Location = New System.Drawing.Point(8, 280)
        Me.NG.Name = "NG"
        Me.NG.Size = New System.Drawing.Size(40, 16)
        Me.NG.TabIndex = 16
        Me.NG.Text = "NG"
        '
        'NP
        '
        Me.NP.Location = New System.Drawing.Point(8, 296)
        Me.NP.Name = "NP"
        Me.NP.Size = New System.Drawing.Size(40, 16)
        Me.NP.TabIndex = 17
        Me.NP.Text = "NP"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(48, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(28, 16)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Max"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(80, 4)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(28, 16)
        Me.Label23.TabIndex = 19
        Me.Label23.Text = "Avg"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnClearR)
        Me.TabPage3.Controls.Add(Me.FltLabelR)
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.TabPage3.Controls.Add(Me.AxiPlotX2)
        Me.TabPage3.Controls.Add(Me.REGTs)
        Me.TabPage3.Controls.Add(Me.RCHTs)
        Me.TabPage3.Controls.Add(Me.RTITs)
        Me.TabPage3.Controls.Add(Me.RCLD)
        Me.TabPage3.Controls.Add(Me.RFF)
        Me.TabPage3.Controls.Add(Me.RMAP)
        Me.TabPage3.Controls.Add(Me.RDIF)
        Me.TabPage3.Controls.Add(Me.RUSD)
        Me.TabPage3.Controls.Add(Me.ROILT)
        Me.TabPage3.Controls.Add(Me.RCDT)
        Me.TabPage3.Controls.Add(Me.RRPM)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(664, 344)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Trends Chart (R)"
        '
        'btnClearR
        '
        Me.btnClearR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearR.Location = New System.Drawing.Point(16, 310)
        Me.btnClearR.Name = "btnClearR"
        Me.btnClearR.TabIndex = 22
        Me.btnClearR.Text = "Clear All"
        '
        'FltLabelR
        '
        Me.FltLabelR.BackColor = System.Drawing.SystemColors.Info
        Me.FltLabelR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FltLabelR.Location = New System.Drawing.Point(448, 8)
        Me.FltLabelR.Name = "FltLabelR"
        Me.FltLabelR.ReadOnly = True
        Me.FltLabelR.Size = New System.Drawing.Size(320, 20)
        Me.FltLabelR.TabIndex = 21
        Me.FltLabelR.Text = ""
        Me.FltLabelR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FltLabelR.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RRPMAvg)
        Me.Panel2.Controls.Add(Me.RRPMMax)
        Me.Panel2.Controls.Add(Me.RCDTAvg)
        Me.Panel2.Controls.Add(Me.RCDTMax)
        Me.Panel2.Controls.Add(Me.ROILTAvg)
        Me.Panel2.Controls.Add(Me.ROILTMax)
        Me.Panel2.Controls.Add(Me.RUSDAvg)
        Me.Panel2.Controls.Add(Me.RUSDMax)
        Me.Panel2.Controls.Add(Me.RDIFAvg)
        Me.Panel2.Controls.Add(Me.RDIFMax)
        Me.Panel2.Controls.Add(Me.RMAPAvg)
        Me.Panel2.Controls.Add(Me.RMAPMax)
        Me.Panel2.Controls.Add(Me.RFFAvg)
        Me.Panel2.Controls.Add(Me.RFFMax)
        Me.Panel2.Controls.Add(Me.RCLDAvg)
        Me.Panel2.Controls.Add(Me.RCLDMax)
        Me.Panel2.Controls.Add(Me.RTITsAvg)
        Me.Panel2.Controls.Add(Me.RTITsMax)
        Me.Panel2.Controls.Add(Me.RCHTsAvg)
        Me.Panel2.Controls.Add(Me.RCHTsMax)
        Me.Panel2.Controls.Add(Me.REGTsMax)
        Me.Panel2.Controls.Add(Me.REGTsAvg)
        Me.Panel2.Location = New System.Drawing.Point(56, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(48, 192)
        Me.Panel2.TabIndex = 3
        '
        'RRPMAvg
        '
        Me.RRPMAvg.Location = New System.Drawing.Point(24, 168)
        Me.RRPMAvg.Name = "RRPMAvg"
        Me.RRPMAvg.Size = New System.Drawing.Size(16, 16)
        Me.RRPMAvg.TabIndex = 34
        Me.RRPMAvg.Tag = "Avg"
        '
        'RRPMMax
        '
        Me.RRPMMax.Location = New System.Drawing.Point(0, 168)
        Me.RRPMMax.Name = "RRPMMax"
        Me.RRPMMax.Size = New System.Drawing.Size(16, 16)
        Me.RRPMMax.TabIndex = 33
        Me.RRPMMax.Tag = "Max"
        '
        'RCDTAvg
        '
        Me.RCDTAvg.Location = New System.Drawing.Point(24, 152)
        Me.RCDTAvg.Name = "RCDTAvg"
        Me.RCDTAvg.Size = New System.Drawing.Size(16, 16)
        Me.RCDTAvg.TabIndex = 32
        Me.RCDTAvg.Tag = "Avg"
        '
        'RCDTMax
        '
        Me.RCDTMax.Location = New System.Drawing.Point(0, 152)
        Me.RCDTMax.Name = "RCDTMax"
        Me.RCDTMax.Size = New System.Drawing.Size(16, 16)
        Me.RCDTMax.TabIndex = 31
        Me.RCDTMax.Tag = "Max"
        '
        'ROILTAvg
        '
        Me.ROILTAvg.Location = New System.Drawing.Point(24, 136)
        Me.ROILTAvg.Name = "ROILTAvg"
        Me.ROILTAvg.Size = New System.Drawing.Size(16, 16)
        Me.ROILTAvg.TabIndex = 30
        Me.ROILTAvg.Tag = "Avg"
        '
        'ROILTMax
        '
        Me.ROILTMax.Location = New System.Drawing.Point(0, 136)
        Me.ROILTMax.Name = "ROILTMax"
        Me.ROILTMax.Size = New System.Drawing.Size(16, 16)
        Me.ROILTMax.TabIndex = 29
        Me.ROILTMax.Tag = "Max"
        Me.ROILTMax.Text = "CheckBox17"
        '
        'RUSDAvg
        '
        Me.RUSDAvg.Location = New System.Drawing.Point(24, 120)
        Me.RUSDAvg.Name = "RUSDAvg"
        Me.RUSDAvg.Size = New System.Drawing.Size(16, 16)
        Me.RUSDAvg.TabIndex = 28
        Me.RUSDAvg.Tag = "Avg"
        '
        'RUSDMax
        '
        Me.RUSDMax.Location = New System.Drawing.Point(0, 120)
        Me.RUSDMax.Name = "RUSDMax"
        Me.RUSDMax.Size = New System.Drawing.Size(16, 16)
        Me.RUSDMax.TabIndex = 27
        Me.RUSDMax.Tag = "Max"
        '
        'RDIFAvg
        '
        Me.RDIFAvg.Location = New System.Drawing.Point(24, 104)
        Me.RDIFAvg.Name = "RDIFAvg"
        Me.RDIFAvg.Size = New System.Drawing.Size(16, 16)
        Me.RDIFAvg.TabIndex = 26
        Me.RDIFAvg.Tag = "Avg"
        '
        'RDIFMax
        '
        Me.RDIFMax.Location = New System.Drawing.Point(0, 104)
        Me.RDIFMax.Name = "RDIFMax"
        Me.RDIFMax.Size = New System.Drawing.Size(16, 16)
        Me.RDIFMax.TabIndex = 25
        Me.RDIFMax.Tag = "Max"
        '
        'RMAPAvg
        '
        Me.RMAPAvg.Location = New System.Drawing.Point(24, 88)
        Me.RMAPAvg.Name = "RMAPAvg"
        Me.RMAPAvg.Size = New System.Drawing.Size(16, 16)
        Me.RMAPAvg.TabIndex = 24
        Me.RMAPAvg.Tag = "Avg"
        '
        'RMAPMax
        '
        Me.RMAPMax.Location = New System.Drawing.Point(0, 88)
        Me.RMAPMax.Name = "RMAPMax"
        Me.RMAPMax.Size = New System.Drawing.Size(16, 16)
        Me.RMAPMax.TabIndex = 23
        Me.RMAPMax.Tag = "Max"
        '
        'RFFAvg
        '
        Me.RFFAvg.Location = New System.Drawing.Point(24, 72)
        Me.RFFAvg.Name = "RFFAvg"
        Me.RFFAvg.Size = New System.Drawing.Size(16, 16)
        Me.RFFAvg.TabIndex = 22
        Me.RFFAvg.Tag = "Avg"
        '
        'RFFMax
        '
        Me.RFFMax.Location = New System.Drawing.Point(0, 72)
        Me.RFFMax.Name = "RFFMax"
        Me.RFFMax.Size = New System.Drawing.Size(16, 16)
        Me.RFFMax.TabIndex = 21
        Me.RFFMax.Tag = "Max"
        '
        'RCLDAvg
        '
        Me.RCLDAvg.Location = New System.Drawing.Point(24, 56)
        Me.RCLDAvg.Name = "RCLDAvg"
        Me.RCLDAvg.Size = New System.Drawing.Size(16, 16)
        Me.RCLDAvg.TabIndex = 20
        Me.RCLDAvg.Tag = "Avg"
        '
        'RCLDMax
        '
        Me.RCLDMax.Location = New System.Drawing.Point(0, 56)
        Me.RCLDMax.Name = "RCLDMax"
        Me.RCLDMax.Size = New System.Drawing.Size(16, 16)
        Me.RCLDMax.TabIndex = 19
        Me.RCLDMax.Tag = "Max"
        '
        'RTITsAvg
        '
        Me.RTITsAvg.Location = New System.Drawing.Point(24, 40)
        Me.RTITsAvg.Name = "RTITsAvg"
        Me.RTITsAvg.Size = New System.Drawing.Size(16, 16)
        Me.RTITsAvg.TabIndex = 18
        Me.RTITsAvg.Tag = "Avg"
        '
        'RTITsMax
        '
        Me.RTITsMax.Location = New System.Drawing.Point(0, 40)
        Me.RTITsMax.Name = "RTITsMax"
        Me.RTITsMax.Size = New System.Drawing.Size(16, 16)
        Me.RTITsMax.TabIndex = 17
        Me.RTITsMax.Tag = "Max"
        '
        'RCHTsAvg
        '
        Me.RCHTsAvg.Location = New System.Drawing.Point(24, 24)
        Me.RCHTsAvg.Name = "RCHTsAvg"
        Me.RCHTsAvg.Size = New System.Drawing.Size(16, 16)
        Me.RCHTsAvg.TabIndex = 16
        Me.RCHTsAvg.Tag = "Avg"
        '
        'RCHTsMax
        '
        Me.RCHTsMax.Location = New System.Drawing.Point(0, 24)
        Me.RCHTsMax.Name = "RCHTsMax"
        Me.RCHTsMax.Size = New System.Drawing.Size(16, 16)
        Me.RCHTsMax.TabIndex = 6
        Me.RCHTsMax.Tag = "Max"
        '
        'REGTsMax
        '
        Me.REGTsMax.Location = New System.Drawing.Point(0, 0)
        Me.REGTsMax.Name = "REGTsMax"
        Me.REGTsMax.Size = New System.Drawing.Size(16, 24)
        Me.REGTsMax.TabIndex = 2
        Me.REGTsMax.Tag = "Max"
        '
        'REGTsAvg
        '
        Me.REGTsAvg.Location = New System.Drawing.Point(24, 0)
        Me.REGTsAvg.Name = "REGTsAvg"
        Me.REGTsAvg.Size = New System.Drawing.Size(16, 24)
        Me.REGTsAvg.TabIndex = 3
        Me.REGTsAvg.Tag = "Avg"
        Me.REGTsAvg.Text = "CheckBox2"
        '
        'AxiPlotX2
        '
        Me.AxiPlotX2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxiPlotX2.ContainingControl = Me
        Me.AxiPlotX2.Enabled = True
        Me.AxiPlotX2.Location = New System.Drawing.Point(112, 2)
        Me.AxiPlotX2.Name = "AxiPlotX2"
        Me.AxiPlotX2.OcxState = CType(resources.GetObject("AxiPlotX2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxiPlotX2.Size = New System.Drawing.Size(549, 340)
        Me.AxiPlotX2.TabIndex = 2
        '
        'REGTs
        '
        Me.REGTs.Location = New System.Drawing.Point(0, 24)
        Me.REGTs.Name = "REGTs"
        Me.REGTs.Size = New System.Drawing.Size(45, 16)
        Me.REGTs.TabIndex = 4
        Me.REGTs.Text = "REGTs"
        Me.REGTs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RCHTs
        '
        Me.RCHTs.Location = New System.Drawing.Point(0, 40)
        Me.RCHTs.Name = "RCHTs"
        Me.RCHTs.Size = New System.Drawing.Size(45, 16)
        Me.RCHTs.TabIndex = 5
        Me.RCHTs.Text = "RCHTs"
        Me.RCHTs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RTITs
        '
        Me.RTITs.Location = New System.Drawing.Point(8, 56)
        Me.RTITs.Name = "RTITs"
        Me.RTITs.Size = New System.Drawing.Size(45, 16)
        Me.RTITs.TabIndex = 7
        Me.RTITs.Text = "RTITs"
        Me.RTITs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RCLD
        '
        Me.RCLD.Location = New System.Drawing.Point(8, 72)
        Me.RCLD.Name = "RCLD"
        Me.RCLD.Size = New System.Drawing.Size(45, 16)
        Me.RCLD.TabIndex = 8
        Me.RCLD.Text = "RCLD"
        Me.RCLD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RFF
        '
        Me.RFF.Location = New System.Drawing.Point(8, 88)
        Me.RFF.Name = "RFF"
        Me.RFF.Size = New System.Drawing.Size(40, 16)
        Me.RFF.TabIndex = 9
        Me.RFF.Text = "RFF"
        Me.RFF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RMAP
        '
        Me.RMAP.Location = New System.Drawing.Point(0, 104)
        Me.RMAP.Name = "RMAP"
        Me.RMAP.Size = New System.Drawing.Size(45, 16)
        Me.RMAP.TabIndex = 10
        Me.RMAP.Text = "RMAP"
        Me.RMAP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RDIF
        '
        Me.RDIF.Location = New System.Drawing.Point(8, 120)
        Me.RDIF.Name = "RDIF"
        Me.RDIF.Size = New System.Drawing.Size(40, 16)
        Me.RDIF.TabIndex = 11
        Me.RDIF.Text = "RDIF"
        Me.RDIF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RUSD
        '
        Me.RUSD.Location = New System.Drawing.Point(0, 136)
        Me.RUSD.Name = "RUSD"
        Me.RUSD.Size = New System.Drawing.Size(40, 16)
        Me.RUSD.TabIndex = 12
        Me.RUSD.Text = "RUSD"
        Me.RUSD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ROILT
        '
        Me.ROILT.Location = New System.Drawing.Point(0, 152)
        Me.ROILT.Name = "ROILT"
        Me.ROILT.Size = New System.Drawing.Size(45, 16)
        Me.ROILT.TabIndex = 13
        Me.ROILT.Text = "ROILT"
        Me.ROILT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RCDT
        '
        Me.RCDT.Location = New System.Drawing.Point(0, 168)
        Me.RCDT.Name = "RCDT"
        Me.RCDT.Size = New System.Drawing.Size(40, 16)
        Me.RCDT.TabIndex = 14
        Me.RCDT.Text = "RCDT"
        Me.RCDT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RRPM
        '
        Me.RRPM.Location = New System.Drawing.Point(0, 184)
        Me.RRPM.Name = "RRPM"
        Me.RRPM.Size = New System.Drawing.Size(40, 16)
        Me.RRPM.TabIndex = 15
        Me.RRPM.Text = "RRPM"
        Me.RRPM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(48, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Max"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(72, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Avg"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmNTrendsRange
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(688, 461)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNTrendsRange"
        Me.Text = "Trends Report and Trends Chart"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.valDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Trendssheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.AxiPlotX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.AxiPlotX2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
