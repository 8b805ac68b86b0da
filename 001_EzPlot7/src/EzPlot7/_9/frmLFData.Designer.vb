Namespace EzPlot7._9
Partial Class frmLFData
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblEDMType As System.Windows.Forms.Label
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents tbGrossWt As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents AxiPlotXR As AxiPlotLibrary.AxiPlotX
    Friend WithEvents btnCalcR As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents AxiPlotX1 As AxiPlotLibrary.AxiPlotX
    Friend WithEvents btnCalc As System.Windows.Forms.Button
    Friend WithEvents DataTabs As System.Windows.Forms.TabControl
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tbTailNo As System.Windows.Forms.TextBox
    Friend WithEvents tbCustName As System.Windows.Forms.TextBox
    Friend WithEvents tbCustPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LF_Data As AxOWC.AxSpreadsheet
    Friend WithEvents tbSpread As System.Windows.Forms.TextBox
    Friend WithEvents tbPeakOrder As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbEngStart As System.Windows.Forms.TextBox
    Friend WithEvents tbOAT As System.Windows.Forms.TextBox
    Friend WithEvents tbAltitude As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbEngineModel As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnExportR As System.Windows.Forms.Button
    Friend WithEvents btnPrintR As System.Windows.Forms.Button
    Friend WithEvents tbCustNameR As System.Windows.Forms.TextBox
    Friend WithEvents tbTailNoR As System.Windows.Forms.TextBox
    Friend WithEvents LF_DataR As AxOWC.AxSpreadsheet
    Friend WithEvents tbGrossWtR As System.Windows.Forms.TextBox
    Friend WithEvents tbEngineModelR As System.Windows.Forms.TextBox
    Friend WithEvents tbPeakOrderR As System.Windows.Forms.TextBox
    Friend WithEvents tbACTypeR As System.Windows.Forms.TextBox
    Friend WithEvents tbCustPhoneR As System.Windows.Forms.TextBox
    Friend WithEvents tbEngStartR As System.Windows.Forms.TextBox
    Friend WithEvents tbOATR As System.Windows.Forms.TextBox
    Friend WithEvents tbAltitudeR As System.Windows.Forms.TextBox
    Friend WithEvents tbSpreadR As System.Windows.Forms.TextBox
    Friend WithEvents lblEDMTypeR As System.Windows.Forms.Label
    Friend WithEvents tbACType As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLFData))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DataTabs = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnCalc = New System.Windows.Forms.Button
        Me.AxiPlotX1 = New AxiPlotLibrary.AxiPlotX
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.LF_Data = New AxOWC.AxSpreadsheet
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnExport = New System.Windows.Forms.Button
        Me.lblEDMType = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbGrossWt = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbEngineModel = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbEngStart = New System.Windows.Forms.TextBox
        Me.tbOAT = New System.Windows.Forms.TextBox
        Me.tbAltitude = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbSpread = New System.Windows.Forms.TextBox
        Me.tbPeakOrder = New System.Windows.Forms.TextBox
        Me.tbACType = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbCustPhone = New System.Windows.Forms.TextBox
        Me.tbCustName = New System.Windows.Forms.TextBox
        Me.tbTailNo = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btnCalcR = New System.Windows.Forms.Button
        Me.AxiPlotXR = New AxiPlotLibrary.AxiPlotX
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.LF_DataR = New AxOWC.AxSpreadsheet
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.btnExportR = New System.Windows.Forms.Button
        Me.lblEDMTypeR = New System.Windows.Forms.Label
        Me.btnPrintR = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.tbGrossWtR = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbEngineModelR = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbEngStartR = New System.Windows.Forms.TextBox
        Me.tbOATR = New System.Windows.Forms.TextBox
        Me.tbAltitudeR = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbSpreadR = New System.Windows.Forms.TextBox
        Me.tbPeakOrderR = New System.Windows.Forms.TextBox
        Me.tbACTypeR = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.tbCustPhoneR = New System.Windows.Forms.TextBox
        Me.tbCustNameR = New System.Windows.Forms.TextBox
        Me.tbTailNoR = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.DataTabs.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.AxiPlotX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.LF_Data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.AxiPlotXR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.LF_DataR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.DataTabs)
        Me.Panel1.Location = New System.Drawing.Point(0, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(728, 408)
        Me.Panel1.TabIndex = 0
        '
        'DataTabs
        '
        Me.DataTabs.Controls.Add(Me.TabPage1)
        Me.DataTabs.Controls.Add(Me.TabPage2)
        Me.DataTabs.Controls.Add(Me.TabPage3)
        Me.DataTabs.Controls.Add(Me.TabPage4)
        Me.DataTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTabs.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.DataTabs.Location = New System.Drawing.Point(0, 0)
        Me.DataTabs.Name = "DataTabs"
        Me.DataTabs.SelectedIndex = 0
        Me.DataTabs.Size = New System.Drawing.Size(728, 408)
        Me.DataTabs.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnCalc)
        Me.TabPage1.Controls.Add(Me.AxiPlotX1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(720, 382)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "  Lean of Peak Data Plot  "
        '
        'btnCalc
        '
        Me.btnCalc.Location = New System.Drawing.Point(384, 4)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(75, 21)
        Me.btnCalc.TabIndex = 8
        Me.btnCalc.Text = "Analyze"
        '
        'AxiPlotX1
        '
        Me.AxiPlotX1.ContainingControl = Me
        Me.AxiPlotX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxiPlotX1.Enabled = True
        Me.AxiPlotX1.Location = New System.Drawing.Point(0, 0)
        Me.AxiPlotX1.Name = "AxiPlotX1"
        Me.AxiPlotX1.OcxState = CType(resources.GetObject("AxiPlotX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxiPlotX1.Size = New System.Drawing.Size(720, 382)
        Me.AxiPlotX1.TabIndex = 4
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LF_Data)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(720, 382)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "  Fuel Flow Analysis Report "
        '
        'LF_Data
        '
        Me.LF_Data.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LF_Data.ContainingControl = Me
        Me.LF_Data.Enabled = True
        Me.LF_Data.Location = New System.Drawing.Point(0, 112)
        Me.LF_Data.Name = "LF_Data"
        Me.LF_Data.OcxState = CType(resources.GetObject("LF_Data.OcxState"), System.Windows.Forms.AxHost.State)
        Me.LF_Data.Size = New System.Drawing.Size(720, 280)
        Me.LF_Data.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.btnExport)
        Me.Panel3.Controls.Add(Me.lblEDMType)
        Me.Panel3.Controls.Add(Me.btnPrint)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.tbGrossWt)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.tbEngineModel)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.tbEngStart)
        Me.Panel3.Controls.Add(Me.tbOAT)
        Me.Panel3.Controls.Add(Me.tbAltitude)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.tbSpread)
        Me.Panel3.Controls.Add(Me.tbPeakOrder)
        Me.Panel3.Controls.Add(Me.tbACType)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.tbCustPhone)
        Me.Panel3.Controls.Add(Me.tbCustName)
        Me.Panel3.Controls.Add(Me.tbTailNo)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(720, 112)
        Me.Panel3.TabIndex = 2
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(640, 85)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(56, 23)
        Me.btnExport.TabIndex = 12
        Me.btnExport.Text = "Export"
        '
        'lblEDMType
        '
        Me.lblEDMType.Location = New System.Drawing.Point(480, 88)
        Me.lblEDMType.Name = "lblEDMType"
        Me.lblEDMType.Size = New System.Drawing.Size(88, 16)
        Me.lblEDMType.TabIndex = 23
        Me.lblEDMType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(576, 85)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(56, 23)
        Me.btnPrint.TabIndex = 11
        Me.btnPrint.Text = "Print"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(240, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 16)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Est. Gross Weight:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbGrossWt
        '
        Me.tbGrossWt.Location = New System.Drawing.Point(344, 56)
        Me.tbGrossWt.Name = "tbGrossWt"
        Me.tbGrossWt.Size = New System.Drawing.Size(120, 20)
        Me.tbGrossWt.TabIndex = 5
        Me.tbGrossWt.Text = ""
        Me.tbGrossWt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(240, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 16)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Engine Model:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbEngineModel
        '
        Me.tbEngineModel.Location = New System.Drawing.Point(344, 32)
        Me.tbEngineModel.Name = "tbEngineModel"
        Me.tbEngineModel.Size = New System.Drawing.Size(120, 20)
        Me.tbEngineModel.TabIndex = 4
        Me.tbEngineModel.Text = ""
        Me.tbEngineModel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(472, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Engine Start Time:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(472, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "OAT:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(472, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 16)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Pressure Altitude:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbEngStart
        '
        Me.tbEngStart.Location = New System.Drawing.Point(576, 56)
        Me.tbEngStart.Name = "tbEngStart"
        Me.tbEngStart.ReadOnly = True
        Me.tbEngStart.Size = New System.Drawing.Size(120, 20)
        Me.tbEngStart.TabIndex = 8
        Me.tbEngStart.Text = ""
        Me.tbEngStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbOAT
        '
        Me.tbOAT.Location = New System.Drawing.Point(576, 32)
        Me.tbOAT.Name = "tbOAT"
        Me.tbOAT.ReadOnly = True
        Me.tbOAT.Size = New System.Drawing.Size(120, 20)
        Me.tbOAT.TabIndex = 7
        Me.tbOAT.Text = ""
        Me.tbOAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAltitude
        '
        Me.tbAltitude.Location = New System.Drawing.Point(576, 8)
        Me.tbAltitude.Name = "tbAltitude"
        Me.tbAltitude.Size = New System.Drawing.Size(120, 20)
        Me.tbAltitude.TabIndex = 6
        Me.tbAltitude.Text = ""
        Me.tbAltitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(240, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Fuel Flow Spread:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Peak Order:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(240, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Aircraft Type:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbSpread
        '
        Me.tbSpread.Location = New System.Drawing.Point(344, 88)
        Me.tbSpread.Name = "tbSpread"
        Me.tbSpread.ReadOnly = True
        Me.tbSpread.Size = New System.Drawing.Size(120, 20)
        Me.tbSpread.TabIndex = 10
        Me.tbSpread.Text = ""
        Me.tbSpread.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbPeakOrder
        '
        Me.tbPeakOrder.Location = New System.Drawing.Point(112, 88)
        Me.tbPeakOrder.Name = "tbPeakOrder"
        Me.tbPeakOrder.ReadOnly = True
        Me.tbPeakOrder.Size = New System.Drawing.Size(120, 20)
        Me.tbPeakOrder.TabIndex = 9
        Me.tbPeakOrder.Text = ""
        Me.tbPeakOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbACType
        '
        Me.tbACType.Location = New System.Drawing.Point(344, 8)
        Me.tbACType.Name = "tbACType"
        Me.tbACType.Size = New System.Drawing.Size(120, 20)
        Me.tbACType.TabIndex = 3
        Me.tbACType.Text = ""
        Me.tbACType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Customer Phone:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Tail Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbCustPhone
        '
        Me.tbCustPhone.Location = New System.Drawing.Point(112, 56)
        Me.tbCustPhone.Name = "tbCustPhone"
        Me.tbCustPhone.Size = New System.Drawing.Size(120, 20)
        Me.tbCustPhone.TabIndex = 2
        Me.tbCustPhone.Text = ""
        '
        'tbCustName
        '
        Me.tbCustName.Location = New System.Drawing.Point(112, 32)
        Me.tbCustName.Name = "tbCustName"
        Me.tbCustName.Size = New System.Drawing.Size(120, 20)
        Me.tbCustName.TabIndex = 1
        Me.tbCustName.Text = ""
        '
        'tbTailNo
        '
        Me.tbTailNo.Location = New System.Drawing.Point(112, 8)
        Me.tbTailNo.Name = "tbTailNo"
        Me.tbTailNo.Size = New System.Drawing.Size(120, 20)
        Me.tbTailNo.TabIndex = 0
        Me.tbTailNo.Text = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnCalcR)
        Me.TabPage3.Controls.Add(Me.AxiPlotXR)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(720, 382)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = " Lean of Peak Data Plot  (Right)"
        '
        'btnCalcR
        '
        Me.btnCalcR.Location = New System.Drawing.Point(384, 4)
        Me.btnCalcR.Name = "btnCalcR"
        Me.btnCalcR.Size = New System.Drawing.Size(75, 21)
        Me.btnCalcR.TabIndex = 6
        Me.btnCalcR.Text = "Analyze"
        '
        'AxiPlotXR
        '
        Me.AxiPlotXR.ContainingControl = Me
        Me.AxiPlotXR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxiPlotXR.Enabled = True
        Me.AxiPlotXR.Location = New System.Drawing.Point(0, 0)
        Me.AxiPlotXR.Name = "AxiPlotXR"
        Me.AxiPlotXR.OcxState = CType(resources.GetObject("AxiPlotXR.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxiPlotXR.Size = New System.Drawing.Size(720, 382)
        Me.AxiPlotXR.TabIndex = 5
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.LF_DataR)
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(720, 382)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = " Fuel Flow Analysis Report (Right)"
        '
        'LF_DataR
        '
        Me.LF_DataR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LF_DataR.ContainingControl = Me
        Me.LF_DataR.Enabled = True
        Me.LF_DataR.Location = New System.Drawing.Point(0, 112)
        Me.LF_DataR.Name = "LF_DataR"
        Me.LF_DataR.OcxState = CType(resources.GetObject("LF_DataR.OcxState"), System.Windows.Forms.AxHost.State)
        Me.LF_DataR.Size = New System.Drawing.Size(720, 312)
        Me.LF_DataR.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.btnExportR)
        Me.Panel4.Controls.Add(Me.lblEDMTypeR)
        Me.Panel4.Controls.Add(Me.btnPrintR)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.tbGrossWtR)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.tbEngineModelR)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.tbEngStartR)
        Me.Panel4.Controls.Add(Me.tbOATR)
        Me.Panel4.Controls.Add(Me.tbAltitudeR)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.tbSpreadR)
        Me.Panel4.Controls.Add(Me.tbPeakOrderR)
        Me.Panel4.Controls.Add(Me.tbACTypeR)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Controls.Add(Me.tbCustPhoneR)
        Me.Panel4.Controls.Add(Me.tbCustNameR)
        Me.Panel4.Controls.Add(Me.tbTailNoR)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(720, 112)
        Me.Panel4.TabIndex = 3
        '
        'btnExportR
        '
        Me.btnExportR.Location = New System.Drawing.Point(640, 85)
        Me.btnExportR.Name = "btnExportR"
        Me.btnExportR.Size = New System.Drawing.Size(56, 23)
        Me.btnExportR.TabIndex = 12
        Me.btnExportR.Text = "Export"
        '
        'lblEDMTypeR
        '
        Me.lblEDMTypeR.Location = New System.Drawing.Point(480, 88)
        Me.lblEDMTypeR.Name = "lblEDMTypeR"
        Me.lblEDMTypeR.Size = New System.Drawing.Size(88, 16)
        Me.lblEDMTypeR.TabIndex = 23
        Me.lblEDMTypeR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrintR
        '
        Me.btnPrintR.Location = New System.Drawing.Point(576, 85)
        Me.btnPrintR.Name = "btnPrintR"
        Me.btnPrintR.Size = New System.Drawing.Size(56, 23)
        Me.btnPrintR.TabIndex = 11
        Me.btnPrintR.Text = "Print"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(240, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 16)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Est. Gross Weight:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbGrossWtR
        '
        Me.tbGrossWtR.Location = New System.Drawing.Point(344, 56)
        Me.tbGrossWtR.Name = "tbGrossWtR"
        Me.tbGrossWtR.Size = New System.Drawing.Size(120, 20)
        Me.tbGrossWtR.TabIndex = 5
        Me.tbGrossWtR.Text = ""
        Me.tbGrossWtR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(240, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 16)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Engine Model:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbEngineModelR
        '
        Me.tbEngineModelR.Location = New System.Drawing.Point(344, 32)
        Me.tbEngineModelR.Name = "tbEngineModelR"
        Me.tbEngineModelR.Size = New System.Drawing.Size(120, 20)
        Me.tbEngineModelR.TabIndex = 4
        Me.tbEngineModelR.Text = ""
        Me.tbEngineModelR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(472, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 16)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Engine Start Time:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(472, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 16)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "OAT:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(472, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 16)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Pressure Altitude:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbEngStartR
        '
        Me.tbEngStartR.Location = New System.Drawing.Point(576, 56)
        Me.tbEngStartR.Name = "tbEngStartR"
        Me.tbEngStartR.ReadOnly = True
        Me.tbEngStartR.Size = New System.Drawing.Size(120, 20)
        Me.tbEngStartR.TabIndex = 8
        Me.tbEngStartR.Text = ""
        Me.tbEngStartR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbOATR
        '
        Me.tbOATR.Location = New System.Drawing.Point(576, 32)
        Me.tbOATR.Name = "tbOATR"
        Me.tbOATR.ReadOnly = True
        Me.tbOATR.Size = New System.Drawing.Size(120, 20)
        Me.tbOATR.TabIndex = 7
        Me.tbOATR.Text = ""
        Me.tbOATR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAltitudeR
        '
        Me.tbAltitudeR.Location = New System.Drawing.Point(576, 8)
        Me.tbAltitudeR.Name = "tbAltitudeR"
        Me.tbAltitudeR.Size = New System.Drawing.Size(120, 20)
        Me.tbAltitudeR.TabIndex = 6
        Me.tbAltitudeR.Text = ""
        Me.tbAltitudeR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(240, 88)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 16)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Fuel Flow Spread:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 88)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 16)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Peak Order:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(240, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 16)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Aircraft Type:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbSpreadR
        '
        Me.tbSpreadR.Location = New System.Drawing.Point(344, 88)
        Me.tbSpreadR.Name = "tbSpreadR"
        Me.tbSpreadR.ReadOnly = True
        Me.tbSpreadR.Size = New System.Drawing.Size(120, 20)
        Me.tbSpreadR.TabIndex = 10
        Me.tbSpreadR.Text = ""
        Me.tbSpreadR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbPeakOrderR
        '
        Me.tbPeakOrderR.Location = New System.Drawing.Point(112, 88)
        Me.tbPeakOrderR.Name = "tbPeakOrderR"
        Me.tbPeakOrderR.ReadOnly = True
        Me.tbPeakOrderR.Size = New System.Drawing.Size(120, 20)
        Me.tbPeakOrderR.TabIndex = 9
        Me.tbPeakOrderR.Text = ""
        Me.tbPeakOrderR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbACTypeR
        '
        Me.tbACTypeR.Location = New System.Drawing.Point(344, 8)
        Me.tbACTypeR.Name = "tbACTypeR"
        Me.tbACTypeR.Size = New System.Drawing.Size(120, 20)
        Me.tbACTypeR.TabIndex = 3
        Me.tbACTypeR.Text = ""
        Me.tbACTypeR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 58)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 16)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Customer Phone:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 34)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 16)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Customer Name:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 16)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Tail Number:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbCustPhoneR
        '
        Me.tbCustPhoneR.Location = New System.Drawing.Point(112, 56)
        Me.tbCustPhoneR.Name = "tbCustPhoneR"
        Me.tbCustPhoneR.Size = New System.Drawing.Size(120, 20)
        Me.tbCustPhoneR.TabIndex = 2
        Me.tbCustPhoneR.Text = ""
        '
        'tbCustNameR
        '
        Me.tbCustNameR.Location = New System.Drawing.Point(112, 32)
        Me.tbCustNameR.Name = "tbCustNameR"
        Me.tbCustNameR.Size = New System.Drawing.Size(120, 20)
        Me.tbCustNameR.TabIndex = 1
        Me.tbCustNameR.Text = ""
        '
        'tbTailNoR
        '
        Me.tbTailNoR.Location = New System.Drawing.Point(112, 8)
        Me.tbTailNoR.Name = "tbTailNoR"
        Me.tbTailNoR.Size = New System.Drawing.Size(120, 20)
        Me.tbTailNoR.TabIndex = 0
        Me.tbTailNoR.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.RichTextBox1)
        Me.Panel2.Controls.Add(Me.RichTextBox2)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(728, 56)
        Me.Panel2.TabIndex = 1
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(728, 56)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = "Instructions:" & ChrW(10) & "•" & ChrW(9) & "Use the Zo" & _
            "om Box tool to select only the Lean of Peak area in the graph below." & ChrW(10) & "•" & ChrW(9) & "Click the Analyze button"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox2.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(728, 56)
        Me.RichTextBox2.TabIndex = 1
        Me.RichTextBox2.Text = "Instructions:" & ChrW(10) & "•" & ChrW(9) & "Fill in the" & _
            " contact and information fields below." & ChrW(10) & "•" & ChrW(9) & "Click the Print button to pri" & _
            "nt the information."
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'frmLFData
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(728, 461)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLFData"
        Me.Text = "Lean Find / Fuel Flow Analysis"
        Me.Panel1.ResumeLayout(False)
        Me.DataTabs.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.AxiPlotX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.LF_Data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.AxiPlotXR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.LF_DataR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
