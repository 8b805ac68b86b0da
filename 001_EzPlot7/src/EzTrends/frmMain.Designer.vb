Namespace EzTrends

    Partial Class frmMain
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

        'NOTE: The following Private Sub is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
        Friend WithEvents menuFile As System.Windows.Forms.MenuItem
        Friend WithEvents menuGraphs As System.Windows.Forms.MenuItem
        Friend WithEvents menuData As System.Windows.Forms.MenuItem
        Friend WithEvents menuHelp As System.Windows.Forms.MenuItem
        Friend WithEvents menuDoc As System.Windows.Forms.MenuItem
        Friend WithEvents menuAbout As System.Windows.Forms.MenuItem
        Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
        Friend WithEvents sbpDescription As System.Windows.Forms.StatusBarPanel
        Friend WithEvents sbpTELVERIA As System.Windows.Forms.StatusBarPanel
        Friend WithEvents sbpDate As System.Windows.Forms.StatusBarPanel
        Friend WithEvents sbpTime As System.Windows.Forms.StatusBarPanel
        Friend WithEvents Timer1 As System.Windows.Forms.Timer
        Friend WithEvents menuFileImport As System.Windows.Forms.MenuItem
        Friend WithEvents menuFilePrint As System.Windows.Forms.MenuItem
        Friend WithEvents menuFileExit As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
        Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
        Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
        Friend WithEvents tbPlot As System.Windows.Forms.ToolBarButton
        Friend WithEvents tbData As System.Windows.Forms.ToolBarButton
        Friend WithEvents tbExport As System.Windows.Forms.ToolBarButton
        Friend WithEvents tbHelp As System.Windows.Forms.ToolBarButton
        Friend WithEvents menuSingleMain As System.Windows.Forms.MenuItem
        Friend WithEvents menuSingleOption As System.Windows.Forms.MenuItem
        Friend WithEvents menuSingleMO As System.Windows.Forms.MenuItem
        Friend WithEvents menuSingleData As System.Windows.Forms.MenuItem
        Friend WithEvents menuSingleDataMain As System.Windows.Forms.MenuItem
        Friend WithEvents menuSingleDataOption As System.Windows.Forms.MenuItem
        Friend WithEvents menuTwinLeft As System.Windows.Forms.MenuItem
        Friend WithEvents menuTwinRight As System.Windows.Forms.MenuItem
        Friend WithEvents menuTwinData As System.Windows.Forms.MenuItem
        Friend WithEvents menuTwinDataLeft As System.Windows.Forms.MenuItem
        Friend WithEvents menuTwinDataRight As System.Windows.Forms.MenuItem
        Friend WithEvents menuTwinDataOption As System.Windows.Forms.MenuItem
        Friend WithEvents menuTwinOption As System.Windows.Forms.MenuItem
        Friend WithEvents menuTwinDataLR As System.Windows.Forms.MenuItem
        Friend WithEvents tbPlotOption As System.Windows.Forms.ToolBarButton
        Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
        Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
        Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
        Friend WithEvents menuTwinLRO As System.Windows.Forms.MenuItem
        Friend WithEvents menuTwinLeftOption As System.Windows.Forms.MenuItem
        Friend WithEvents menuTwinRightOption As System.Windows.Forms.MenuItem
        Friend WithEvents tbPlotRight As System.Windows.Forms.ToolBarButton
        Friend WithEvents menuSingleSummary As System.Windows.Forms.MenuItem
        Friend WithEvents menuSSumData As System.Windows.Forms.MenuItem
        Friend WithEvents menuSummary As System.Windows.Forms.MenuItem
        Friend WithEvents MenuTwinSummary As System.Windows.Forms.MenuItem
        Friend WithEvents menuTSumData As System.Windows.Forms.MenuItem
        Friend WithEvents menuEditData As System.Windows.Forms.MenuItem
        Friend WithEvents tbStartMenu As System.Windows.Forms.ToolBarButton
        Friend WithEvents menuViewDescript As System.Windows.Forms.MenuItem
        Friend WithEvents menuView As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
        Friend WithEvents MenuViewConfig As System.Windows.Forms.MenuItem
        Friend WithEvents menuViewSimulator As System.Windows.Forms.MenuItem
        Friend WithEvents tbSimulator As System.Windows.Forms.ToolBarButton
        Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
        Friend WithEvents menuViewTitle As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
        Friend WithEvents menuType As System.Windows.Forms.MenuItem
        Friend WithEvents menuLycoming As System.Windows.Forms.MenuItem
        Friend WithEvents menuContinental As System.Windows.Forms.MenuItem
        Friend WithEvents MenuDeleteData As System.Windows.Forms.MenuItem
        Friend WithEvents tbNewFlight As System.Windows.Forms.ToolBarButton
        Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
        Friend WithEvents menuHMS As System.Windows.Forms.MenuItem
        Friend WithEvents menuSeconds As System.Windows.Forms.MenuItem
        Friend WithEvents menuTFormat As System.Windows.Forms.MenuItem
        Friend WithEvents menuToolbar As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
        Friend WithEvents menuHelpUpdate As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
        Friend WithEvents mnuHelpAutoUpdate As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
        Friend WithEvents mnuDataExport As System.Windows.Forms.MenuItem
        Friend WithEvents mnuLFData As System.Windows.Forms.MenuItem
        Friend WithEvents tbLFReport As System.Windows.Forms.ToolBarButton
        Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
        Friend WithEvents menuCompact As System.Windows.Forms.MenuItem
        Friend WithEvents menuFileBackStart As System.Windows.Forms.MenuItem
        Friend WithEvents tbNewFile As System.Windows.Forms.ToolBarButton
        Friend WithEvents menuNewFile As System.Windows.Forms.MenuItem
        Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
            Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
            Me.menuFile = New System.Windows.Forms.MenuItem
            Me.menuFileImport = New System.Windows.Forms.MenuItem
            Me.MenuItem16 = New System.Windows.Forms.MenuItem
            Me.menuNewFile = New System.Windows.Forms.MenuItem
            Me.MenuItem6 = New System.Windows.Forms.MenuItem
            Me.menuFilePrint = New System.Windows.Forms.MenuItem
            Me.MenuItem8 = New System.Windows.Forms.MenuItem
            Me.menuToolbar = New System.Windows.Forms.MenuItem
            Me.MenuItem3 = New System.Windows.Forms.MenuItem
            Me.menuCompact = New System.Windows.Forms.MenuItem
            Me.MenuItem13 = New System.Windows.Forms.MenuItem
            Me.menuFileBackStart = New System.Windows.Forms.MenuItem
            Me.MenuItem4 = New System.Windows.Forms.MenuItem
            Me.menuFileExit = New System.Windows.Forms.MenuItem
            Me.menuView = New System.Windows.Forms.MenuItem
            Me.menuViewDescript = New System.Windows.Forms.MenuItem
            Me.MenuViewConfig = New System.Windows.Forms.MenuItem
            Me.menuViewSimulator = New System.Windows.Forms.MenuItem
            Me.MenuItem2 = New System.Windows.Forms.MenuItem
            Me.menuViewTitle = New System.Windows.Forms.MenuItem
            Me.MenuItem7 = New System.Windows.Forms.MenuItem
            Me.menuTFormat = New System.Windows.Forms.MenuItem
            Me.menuHMS = New System.Windows.Forms.MenuItem
            Me.menuSeconds = New System.Windows.Forms.MenuItem
            Me.menuGraphs = New System.Windows.Forms.MenuItem
            Me.menuSingleMain = New System.Windows.Forms.MenuItem
            Me.menuSingleOption = New System.Windows.Forms.MenuItem
            Me.menuSingleMO = New System.Windows.Forms.MenuItem
            Me.MenuItem5 = New System.Windows.Forms.MenuItem
            Me.menuTwinLeft = New System.Windows.Forms.MenuItem
            Me.menuTwinRight = New System.Windows.Forms.MenuItem
            Me.menuTwinOption = New System.Windows.Forms.MenuItem
            Me.menuTwinLRO = New System.Windows.Forms.MenuItem
            Me.menuTwinLeftOption = New System.Windows.Forms.MenuItem
            Me.menuTwinRightOption = New System.Windows.Forms.MenuItem
            Me.menuData = New System.Windows.Forms.MenuItem
            Me.menuSingleData = New System.Windows.Forms.MenuItem
            Me.menuSingleDataMain = New System.Windows.Forms.MenuItem
            Me.menuSingleDataOption = New System.Windows.Forms.MenuItem
            Me.MenuItem11 = New System.Windows.Forms.MenuItem
            Me.menuTwinData = New System.Windows.Forms.MenuItem
            Me.menuTwinDataLeft = New System.Windows.Forms.MenuItem
            Me.menuTwinDataRight = New System.Windows.Forms.MenuItem
            Me.menuTwinDataOption = New System.Windows.Forms.MenuItem
            Me.menuTwinDataLR = New System.Windows.Forms.MenuItem
            Me.MenuItem15 = New System.Windows.Forms.MenuItem
            Me.mnuDataExport = New System.Windows.Forms.MenuItem
            Me.mnuLFData = New System.Windows.Forms.MenuItem
            Me.menuSummary = New System.Windows.Forms.MenuItem
            Me.menuSingleSummary = New System.Windows.Forms.MenuItem
            Me.menuSSumData = New System.Windows.Forms.MenuItem
            Me.MenuItem14 = New System.Windows.Forms.MenuItem
            Me.MenuTwinSummary = New System.Windows.Forms.MenuItem
            Me.menuTSumData = New System.Windows.Forms.MenuItem
            Me.MenuItem1 = New System.Windows.Forms.MenuItem
            Me.menuType = New System.Windows.Forms.MenuItem
            Me.menuLycoming = New System.Windows.Forms.MenuItem
            Me.menuContinental = New System.Windows.Forms.MenuItem
            Me.menuEditData = New System.Windows.Forms.MenuItem
            Me.MenuDeleteData = New System.Windows.Forms.MenuItem
            Me.menuHelp = New System.Windows.Forms.MenuItem
            Me.menuDoc = New System.Windows.Forms.MenuItem
            Me.MenuItem10 = New System.Windows.Forms.MenuItem
            Me.menuHelpUpdate = New System.Windows.Forms.MenuItem
            Me.mnuHelpAutoUpdate = New System.Windows.Forms.MenuItem
            Me.MenuItem12 = New System.Windows.Forms.MenuItem
            Me.menuAbout = New System.Windows.Forms.MenuItem
            Me.StatusBar1 = New System.Windows.Forms.StatusBar
            Me.sbpDescription = New System.Windows.Forms.StatusBarPanel
            Me.sbpTELVERIA = New System.Windows.Forms.StatusBarPanel
            Me.sbpDate = New System.Windows.Forms.StatusBarPanel
            Me.sbpTime = New System.Windows.Forms.StatusBarPanel
            Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
            Me.ToolBar1 = New System.Windows.Forms.ToolBar
            Me.tbPlot = New System.Windows.Forms.ToolBarButton
            Me.tbPlotRight = New System.Windows.Forms.ToolBarButton
            Me.tbPlotOption = New System.Windows.Forms.ToolBarButton
            Me.tbData = New System.Windows.Forms.ToolBarButton
            Me.tbSimulator = New System.Windows.Forms.ToolBarButton
            Me.tbStartMenu = New System.Windows.Forms.ToolBarButton
            Me.tbNewFile = New System.Windows.Forms.ToolBarButton
            Me.tbNewFlight = New System.Windows.Forms.ToolBarButton
            Me.tbExport = New System.Windows.Forms.ToolBarButton
            Me.tbLFReport = New System.Windows.Forms.ToolBarButton
            Me.tbHelp = New System.Windows.Forms.ToolBarButton
            Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
            Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
            Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
            Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
            CType(Me.sbpDescription, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.sbpTELVERIA, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.sbpDate, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.sbpTime, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'MainMenu1
            '
            Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuFile, Me.menuView, Me.menuGraphs, Me.menuData, Me.menuSummary, Me.menuEditData, Me.menuHelp})
            '
            'menuFile
            '
            Me.menuFile.Index = 0
            Me.menuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuFileImport, Me.MenuItem16, Me.menuNewFile, Me.MenuItem6, Me.menuFilePrint, Me.MenuItem8, Me.menuToolbar, Me.MenuItem3, Me.menuCompact, Me.MenuItem13, Me.menuFileBackStart, Me.MenuItem4, Me.menuFileExit})
            Me.menuFile.Text = "File"
            '
            'menuFileImport
            '
            Me.menuFileImport.Index = 0
            Me.menuFileImport.Text = "Import New Flight(s)"
            '
            'MenuItem16
            '
            Me.MenuItem16.Index = 1
            Me.MenuItem16.Text = "-"
            '
            'menuNewFile
            '
            Me.menuNewFile.Index = 2
            Me.menuNewFile.Text = "Open a New File"
            '
            'MenuItem6
            '
            Me.MenuItem6.Index = 3
            Me.MenuItem6.Text = "-"
            '
            'menuFilePrint
            '
            Me.menuFilePrint.Index = 4
            Me.menuFilePrint.Text = "Print"
            '
            'MenuItem8
            '
            Me.MenuItem8.Index = 5
            Me.MenuItem8.Text = "-"
            '
            'menuToolbar
            '
            Me.menuToolbar.Checked = True
            Me.menuToolbar.Index = 6
            Me.menuToolbar.Text = "Display Tool Bar"
            '
            'MenuItem3
            '
            Me.MenuItem3.Index = 7
            Me.MenuItem3.Text = "-"
            '
            'menuCompact
            '
            Me.menuCompact.Index = 8
            Me.menuCompact.Text = "Compact Database"
            '
            'MenuItem13
            '
            Me.MenuItem13.Index = 9
            Me.MenuItem13.Text = "-"
            '
            'menuFileBackStart
            '
            Me.menuFileBackStart.Index = 10
            Me.menuFileBackStart.Text = "Back to Start Menu"
            '
            'MenuItem4
            '
            Me.MenuItem4.Index = 11
            Me.MenuItem4.Text = "-"
            '
            'menuFileExit
            '
            Me.menuFileExit.Index = 12
            Me.menuFileExit.Text = "Exit"
            '
            'menuView
            '
            Me.menuView.Index = 1
            Me.menuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuViewDescript, Me.MenuViewConfig, Me.menuViewSimulator, Me.MenuItem2, Me.menuViewTitle, Me.MenuItem7, Me.menuTFormat})
            Me.menuView.Text = "View"
            '
            'menuViewDescript
            '
            Me.menuViewDescript.Index = 0
            Me.menuViewDescript.Text = "Flight Description"
            '
            'MenuViewConfig
            '
            Me.MenuViewConfig.Index = 1
            Me.MenuViewConfig.Text = "Config Option ..."
            '
            'menuViewSimulator
            '
            Me.menuViewSimulator.Index = 2
            Me.menuViewSimulator.Text = "Simulator"
            '
            'MenuItem2
            '
            Me.MenuItem2.Index = 3
            Me.MenuItem2.Text = "-"
            '
            'menuViewTitle
            '
            Me.menuViewTitle.Checked = True
            Me.menuViewTitle.Index = 4
            Me.menuViewTitle.Text = "View Plot Title"
            '
            'MenuItem7
            '
            Me.MenuItem7.Index = 5
            Me.MenuItem7.Text = "-"
            '
            'menuTFormat
            '
            Me.menuTFormat.Index = 6
            Me.menuTFormat.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuHMS, Me.menuSeconds})
            Me.menuTFormat.Text = "Time Format"
            '
            'menuHMS
            '
            Me.menuHMS.Index = 0
            Me.menuHMS.Text = "HH:MM:SS"
            '
            'menuSeconds
            '
            Me.menuSeconds.Index = 1
            Me.menuSeconds.Text = "Seconds (Relative to the First Record)"
            '
            'menuGraphs
            '
            Me.menuGraphs.Index = 2
            Me.menuGraphs.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuSingleMain, Me.menuSingleOption, Me.menuSingleMO, Me.MenuItem5, Me.menuTwinLeft, Me.menuTwinRight, Me.menuTwinOption, Me.menuTwinLRO, Me.menuTwinLeftOption, Me.menuTwinRightOption})
            Me.menuGraphs.Text = "Graphs"
            '
            'menuSingleMain
            '
            Me.menuSingleMain.Index = 0
            Me.menuSingleMain.Text = "Single Engine: Main  (EGT, CHT)"
            '
            'menuSingleOption
            '
            Me.menuSingleOption.Index = 1
            Me.menuSingleOption.Text = "Single Engine: Option"
            '
            'menuSingleMO
            '
            Me.menuSingleMO.Index = 2
            Me.menuSingleMO.Text = "Single Engine:  Main and Option"
            '
            'MenuItem5
            '
            Me.MenuItem5.Index = 3
            Me.MenuItem5.Text = "-"
            '
            'menuTwinLeft
            '
            Me.menuTwinLeft.Index = 4
            Me.menuTwinLeft.Text = "Twin Engine: Left (EGT, CHT)"
            '
            'menuTwinRight
            '
            Me.menuTwinRight.Index = 5
            Me.menuTwinRight.Text = "Twin Engine: Right(EGT, CHT)"
            '
            'menuTwinOption
            '
            Me.menuTwinOption.Index = 6
            Me.menuTwinOption.Text = "Twin Engine: Option"
            '
            'menuTwinLRO
            '
            Me.menuTwinLRO.Index = 7
            Me.menuTwinLRO.Text = "Twin Engine: Left, Right and Option"
            '
            'menuTwinLeftOption
            '
            Me.menuTwinLeftOption.Index = 8
            Me.menuTwinLeftOption.Text = "Twin Engine: Left and Option"
            '
            'menuTwinRightOption
            '
            Me.menuTwinRightOption.Index = 9
            Me.menuTwinRightOption.Text = "Twin Engine: Right and Option"
            '
            'menuData
            '
            Me.menuData.Index = 3
            Me.menuData.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuSingleData, Me.menuSingleDataMain, Me.menuSingleDataOption, Me.MenuItem11, Me.menuTwinData, Me.menuTwinDataLeft, Me.menuTwinDataRight, Me.menuTwinDataOption, Me.menuTwinDataLR, Me.MenuItem15, Me.mnuDataExport, Me.mnuLFData})
            Me.menuData.Text = "Data"
            '
            'menuSingleData
            '
            Me.menuSingleData.Index = 0
            Me.menuSingleData.Text = "SingleEngine: Data"
            '
            'menuSingleDataMain
            '
            Me.menuSingleDataMain.Index = 1
            Me.menuSingleDataMain.Text = "SingleEngine: Data and Main Graph"
            '
            'menuSingleDataOption
            '
            Me.menuSingleDataOption.Index = 2
            Me.menuSingleDataOption.Text = "SingleEngine: Data and Optional Graph"
            '
            'MenuItem11
            '
            Me.MenuItem11.Index = 3
            Me.MenuItem11.Text = "-"
            '
            'menuTwinData
            '
            Me.menuTwinData.Index = 4
            Me.menuTwinData.Text = "TwinEngine: Data"
            '
            'menuTwinDataLeft
            '
            Me.menuTwinDataLeft.Index = 5
            Me.menuTwinDataLeft.Text = "TwinEngine: Data and Left Graph"
            '
            'menuTwinDataRight
            '
            Me.menuTwinDataRight.Index = 6
            Me.menuTwinDataRight.Text = "TwinEngine: Data and Right Graph"
            '
            'menuTwinDataOption
            '
            Me.menuTwinDataOption.Index = 7
            Me.menuTwinDataOption.Text = "TwinEngine: Data and Option"
            '
            'menuTwinDataLR
            '
            Me.menuTwinDataLR.Index = 8
            Me.menuTwinDataLR.Text = "TwinEngine: Data and Left and Right"
            '
            'MenuItem15
            '
            Me.MenuItem15.Index = 9
            Me.MenuItem15.Text = "-"
            '
            'mnuDataExport
            '
            Me.mnuDataExport.Index = 10
            Me.mnuDataExport.Text = "Export data to a CSV file"
            '
            'mnuLFData
            '
            Me.mnuLFData.Index = 11
            Me.mnuLFData.Text = "Analyze Lean Find Data"
            '
            'menuSummary
            '
            Me.menuSummary.Index = 4
            Me.menuSummary.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuSingleSummary, Me.menuSSumData, Me.MenuItem14, Me.MenuTwinSummary, Me.menuTSumData, Me.MenuItem1, Me.menuType})
            Me.menuSummary.Text = "Flight Summaries"
            '
            'menuSingleSummary
            '
            Me.menuSingleSummary.Index = 0
            Me.menuSingleSummary.Text = "SingleEngine:Summary"
            '
            'menuSSumData
            '
            Me.menuSSumData.Index = 1
            Me.menuSSumData.Text = "Single Engine: Summary and Data"
            '
            'MenuItem14
            '
            Me.MenuItem14.Index = 2
            Me.MenuItem14.Text = "-"
            '
            'MenuTwinSummary
            '
            Me.MenuTwinSummary.Index = 3
            Me.MenuTwinSummary.Text = "Twin Engine: Summary"
            '
            'menuTSumData
            '
            Me.menuTSumData.Index = 4
            Me.menuTSumData.Text = "Twin Engine: Summary and Data"
            '
            'MenuItem1
            '
            Me.MenuItem1.Index = 5
            Me.MenuItem1.Text = "-"
            '
            'menuType
            '
            Me.menuType.Index = 6
            Me.menuType.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuLycoming, Me.menuContinental})
            Me.menuType.Text = "Engine Type"
            '
            'menuLycoming
            '
            Me.menuLycoming.Checked = True
            Me.menuLycoming.Index = 0
            Me.menuLycoming.Text = "Lycoming"
            '
            'menuContinental
            '
            Me.menuContinental.Index = 1
            Me.menuContinental.Text = "Continental"
            '
            'menuEditData
            '
            Me.menuEditData.Index = 5
            Me.menuEditData.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuDeleteData})
            Me.menuEditData.Text = "Edit Data "
            '
            'MenuDeleteData
            '
            Me.MenuDeleteData.Index = 0
            Me.MenuDeleteData.Text = "Delete Data Row(s)"
            '
            'menuHelp
            '
            Me.menuHelp.Index = 6
            Me.menuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuDoc, Me.MenuItem10, Me.menuHelpUpdate, Me.mnuHelpAutoUpdate, Me.MenuItem12, Me.menuAbout})
            Me.menuHelp.Text = "Help"
            '
            'menuDoc
            '
            Me.menuDoc.Index = 0
            Me.menuDoc.Text = "Help Document"
            '
            'MenuItem10
            '
            Me.MenuItem10.Index = 1
            Me.MenuItem10.Text = "-"
            '
            'menuHelpUpdate
            '
            Me.menuHelpUpdate.Index = 2
            Me.menuHelpUpdate.Text = "Check for Online Updates Now"
            Me.menuHelpUpdate.Visible = False
            '
            'mnuHelpAutoUpdate
            '
            Me.mnuHelpAutoUpdate.Index = 3
            Me.mnuHelpAutoUpdate.Text = "Check for Update at Program Start"
            Me.mnuHelpAutoUpdate.Visible = False
            '
            'MenuItem12
            '
            Me.MenuItem12.Index = 4
            Me.MenuItem12.Text = "-"
            '
            'menuAbout
            '
            Me.menuAbout.Index = 5
            Me.menuAbout.Text = "About"
            '
            'StatusBar1
            '
            Me.StatusBar1.Location = New System.Drawing.Point(0, 462)
            Me.StatusBar1.Name = "StatusBar1"
            Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpDescription, Me.sbpTELVERIA, Me.sbpDate, Me.sbpTime})
            Me.StatusBar1.ShowPanels = True
            Me.StatusBar1.Size = New System.Drawing.Size(869, 22)
            Me.StatusBar1.TabIndex = 1
            Me.StatusBar1.Text = "StatusBar1"
            '
            'sbpDescription
            '
            Me.sbpDescription.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
            Me.sbpDescription.Name = "sbpDescription"
            Me.sbpDescription.Width = 822
            '
            'sbpTELVERIA
            '
            Me.sbpTELVERIA.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            Me.sbpTELVERIA.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
            Me.sbpTELVERIA.Name = "sbpTELVERIA"
            Me.sbpTELVERIA.Width = 10
            '
            'sbpDate
            '
            Me.sbpDate.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            Me.sbpDate.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
            Me.sbpDate.Name = "sbpDate"
            Me.sbpDate.Width = 10
            '
            'sbpTime
            '
            Me.sbpTime.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            Me.sbpTime.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
            Me.sbpTime.Name = "sbpTime"
            Me.sbpTime.Width = 10
            '
            'Timer1
            '
            Me.Timer1.Enabled = True
            '
            'ToolBar1
            '
            Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbPlot, Me.tbPlotRight, Me.tbPlotOption, Me.tbData, Me.tbSimulator, Me.tbStartMenu, Me.tbNewFile, Me.tbNewFlight, Me.tbExport, Me.tbLFReport, Me.tbHelp})
            Me.ToolBar1.DropDownArrows = True
            Me.ToolBar1.ImageList = Me.ImageList1
            Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
            Me.ToolBar1.Name = "ToolBar1"
            Me.ToolBar1.ShowToolTips = True
            Me.ToolBar1.Size = New System.Drawing.Size(869, 28)
            Me.ToolBar1.TabIndex = 3
            Me.ToolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
            '
            'tbPlot
            '
            Me.tbPlot.ImageIndex = 6
            Me.tbPlot.Name = "tbPlot"
            Me.tbPlot.Text = "Main "
            Me.tbPlot.ToolTipText = "Display Main Graph"
            '
            'tbPlotRight
            '
            Me.tbPlotRight.ImageIndex = 6
            Me.tbPlotRight.Name = "tbPlotRight"
            Me.tbPlotRight.Text = "Right"
            Me.tbPlotRight.ToolTipText = "Display Right Engine Graph"
            '
            'tbPlotOption
            '
            Me.tbPlotOption.ImageIndex = 0
            Me.tbPlotOption.Name = "tbPlotOption"
            Me.tbPlotOption.Text = "Option"
            Me.tbPlotOption.ToolTipText = "Display Option Graph"
            '
            'tbData
            '
            Me.tbData.ImageIndex = 7
            Me.tbData.Name = "tbData"
            Me.tbData.Text = "Data"
            Me.tbData.ToolTipText = "Display Data"
            '
            'tbSimulator
            '
            Me.tbSimulator.ImageIndex = 10
            Me.tbSimulator.Name = "tbSimulator"
            Me.tbSimulator.Text = "Simulator"
            Me.tbSimulator.ToolTipText = "Display Simulator"
            '
            'tbStartMenu
            '
            Me.tbStartMenu.ImageIndex = 5
            Me.tbStartMenu.Name = "tbStartMenu"
            Me.tbStartMenu.Text = "Start Menu"
            Me.tbStartMenu.ToolTipText = "Go Back to Start Menu for downloading or decompressing data file"
            '
            'tbNewFile
            '
            Me.tbNewFile.ImageIndex = 3
            Me.tbNewFile.Name = "tbNewFile"
            Me.tbNewFile.Text = "New File"
            Me.tbNewFile.ToolTipText = "Open a new file"
            '
            'tbNewFlight
            '
            Me.tbNewFlight.ImageIndex = 11
            Me.tbNewFlight.Name = "tbNewFlight"
            Me.tbNewFlight.Text = "New Flt(s)"
            Me.tbNewFlight.ToolTipText = "Import New Flight(s)"
            '
            'tbExport
            '
            Me.tbExport.ImageIndex = 12
            Me.tbExport.Name = "tbExport"
            Me.tbExport.Text = "Export"
            Me.tbExport.ToolTipText = "Export flight data to Microsoft Excel"
            '
            'tbLFReport
            '
            Me.tbLFReport.ImageIndex = 7
            Me.tbLFReport.Name = "tbLFReport"
            Me.tbLFReport.Text = "LF Rpt"
            Me.tbLFReport.ToolTipText = "Calculate and export Lean Find Data"
            '
            'tbHelp
            '
            Me.tbHelp.ImageIndex = 2
            Me.tbHelp.Name = "tbHelp"
            Me.tbHelp.Text = "Help"
            Me.tbHelp.ToolTipText = "Help Document"
            '
            'ImageList1
            '
            Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
            Me.ImageList1.Images.AddStrip(New System.Drawing.Bitmap(16 * 13, 16)) 'blank placeholder art: no image stream is shipped
            Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
            Me.ImageList1.Images.SetKeyName(0, "")
            Me.ImageList1.Images.SetKeyName(1, "")
            Me.ImageList1.Images.SetKeyName(2, "")
            Me.ImageList1.Images.SetKeyName(3, "")
            Me.ImageList1.Images.SetKeyName(4, "")
            Me.ImageList1.Images.SetKeyName(5, "")
            Me.ImageList1.Images.SetKeyName(6, "")
            Me.ImageList1.Images.SetKeyName(7, "")
            Me.ImageList1.Images.SetKeyName(8, "")
            Me.ImageList1.Images.SetKeyName(9, "")
            Me.ImageList1.Images.SetKeyName(10, "")
            Me.ImageList1.Images.SetKeyName(11, "")
            Me.ImageList1.Images.SetKeyName(12, "")
            '
            'PrintPreviewDialog1
            '
            Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
            Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
            Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
            Me.PrintPreviewDialog1.Enabled = True
            Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
            Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
            Me.PrintPreviewDialog1.Visible = False
            '
            'frmMain
            '
            Me.BackColor = System.Drawing.SystemColors.ControlDark
            Me.ClientSize = New System.Drawing.Size(869, 484)
            Me.Controls.Add(Me.ToolBar1)
            Me.Controls.Add(Me.StatusBar1)
            Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
            Me.IsMdiContainer = True
            Me.KeyPreview = True
            Me.Menu = Me.MainMenu1
            Me.Name = "frmMain"
            Me.Text = "TELVERIA EzTrends"
            Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
            CType(Me.sbpDescription, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.sbpTELVERIA, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.sbpDate, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.sbpTime, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class

End Namespace
