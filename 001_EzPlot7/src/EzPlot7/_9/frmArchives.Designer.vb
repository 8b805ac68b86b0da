Namespace EzPlot7._9
Partial Class frmArchives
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents menuFile As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstFlights As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents menuBack As System.Windows.Forms.MenuItem
    Friend WithEvents CmdLoadFlight As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents lblSelectAll As System.Windows.Forms.Label
    Friend WithEvents btnClearAll As System.Windows.Forms.Button
    Friend WithEvents lblClearAll As System.Windows.Forms.Label
    Friend WithEvents gpSelect As System.Windows.Forms.GroupBox
    Friend WithEvents daAIRCRAFT As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daDATAFILE As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daFLTFILE As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents cnEzTrendsDB As System.Data.OleDb.OleDbConnection
    Friend WithEvents cmdSaveCSV As System.Windows.Forms.Button
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents btnPrintConfig As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnOpenFile As System.Windows.Forms.Button
    Friend WithEvents menuFileOpen As System.Windows.Forms.MenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmArchives))
        Me.cmdBack = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.menuFile = New System.Windows.Forms.MenuItem
        Me.menuFileOpen = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.menuBack = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblstatus = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.cmdSaveCSV = New System.Windows.Forms.Button
        Me.gpSelect = New System.Windows.Forms.GroupBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.btnClearAll = New System.Windows.Forms.Button
        Me.lblClearAll = New System.Windows.Forms.Label
        Me.lblSelectAll = New System.Windows.Forms.Label
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.CmdLoadFlight = New System.Windows.Forms.Button
        Me.lstFlights = New System.Windows.Forms.ListBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnPrintConfig = New System.Windows.Forms.Button
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.daAIRCRAFT = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.cnEzTrendsDB = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.daDATAFILE = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand2 = New System.Data.OleDb.OleDbCommand
        Me.daFLTFILE = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand3 = New System.Data.OleDb.OleDbCommand
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.btnOpenFile = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.gpSelect.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdBack
        '
        Me.cmdBack.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBack.Location = New System.Drawing.Point(424, 408)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(128, 25)
        Me.cmdBack.TabIndex = 1
        Me.cmdBack.Text = "Back to Main Menu"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuFile, Me.MenuItem1, Me.MenuItem3})
        '
        'menuFile
        '
        Me.menuFile.Index = 0
        Me.menuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuFileOpen, Me.MenuItem7, Me.menuBack})
        Me.menuFile.Text = "File"
        '
        'menuFileOpen
        '
        Me.menuFileOpen.Index = 0
        Me.menuFileOpen.Text = "Open a New File"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'menuBack
        '
        Me.menuBack.Index = 2
        Me.menuBack.Text = "Back to Main Menu"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem5})
        Me.MenuItem1.Text = "Help"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "Instructions"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "About"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblstatus)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Controls.Add(Me.cmdSaveCSV)
        Me.GroupBox1.Controls.Add(Me.gpSelect)
        Me.GroupBox1.Controls.Add(Me.CmdLoadFlight)
        Me.GroupBox1.Controls.Add(Me.lstFlights)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 344)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select One or more Flights and Click "" Load the Flight "" button"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.DarkRed
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(544, 23)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "The below durations are estimated. For the accurate duration, please load the fli" & _
        "ght. "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.UseMnemonic = False
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.Location = New System.Drawing.Point(200, 320)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(344, 16)
        Me.lblstatus.TabIndex = 8
        Me.lblstatus.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(200, 357)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(312, 16)
        Me.ProgressBar1.TabIndex = 7
        '
        'cmdSaveCSV
        '
        Me.cmdSaveCSV.Enabled = False
        Me.cmdSaveCSV.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveCSV.Location = New System.Drawing.Point(16, 352)
        Me.cmdSaveCSV.Name = "cmdSaveCSV"
        Me.cmdSaveCSV.Size = New System.Drawing.Size(176, 25)
        Me.cmdSaveCSV.TabIndex = 6
        Me.cmdSaveCSV.Text = "Save Flight(s) to CSV file(s)"
        Me.cmdSaveCSV.Visible = False
        '
        'gpSelect
        '
        Me.gpSelect.Controls.Add(Me.lblNote)
        Me.gpSelect.Controls.Add(Me.btnClearAll)
        Me.gpSelect.Controls.Add(Me.lblClearAll)
        Me.gpSelect.Controls.Add(Me.lblSelectAll)
        Me.gpSelect.Controls.Add(Me.btnSelectAll)
        Me.gpSelect.Location = New System.Drawing.Point(8, 240)
        Me.gpSelect.Name = "gpSelect"
        Me.gpSelect.Size = New System.Drawing.Size(544, 64)
        Me.gpSelect.TabIndex = 5
        Me.gpSelect.TabStop = False
        '
        'lblNote
        '
        Me.lblNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(8, 40)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(416, 16)
        Me.lblNote.TabIndex = 5
        Me.lblNote.Text = "Note: In order to select Mutiple Flights, Press ctrl or shift and click flights "
        '
        'btnClearAll
        '
        Me.btnClearAll.Location = New System.Drawing.Point(176, 16)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(16, 16)
        Me.btnClearAll.TabIndex = 3
        '
        'lblClearAll
        '
        Me.lblClearAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClearAll.Location = New System.Drawing.Point(208, 18)
        Me.lblClearAll.Name = "lblClearAll"
        Me.lblClearAll.Size = New System.Drawing.Size(104, 16)
        Me.lblClearAll.TabIndex = 4
        Me.lblClearAll.Text = "Clear All Selections"
        '
        'lblSelectAll
        '
        Me.lblSelectAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectAll.Location = New System.Drawing.Point(32, 18)
        Me.lblSelectAll.Name = "lblSelectAll"
        Me.lblSelectAll.Size = New System.Drawing.Size(93, 16)
        Me.lblSelectAll.TabIndex = 1
        Me.lblSelectAll.Text = "Select All Flights"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(8, 16)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(16, 16)
        Me.btnSelectAll.TabIndex = 0
        '
        'CmdLoadFlight
        '
        Me.CmdLoadFlight.Enabled = False
        Me.CmdLoadFlight.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdLoadFlight.Location = New System.Drawing.Point(8, 312)
        Me.CmdLoadFlight.Name = "CmdLoadFlight"
        Me.CmdLoadFlight.Size = New System.Drawing.Size(176, 25)
        Me.CmdLoadFlight.TabIndex = 1
        Me.CmdLoadFlight.Text = "Load the Flight(s)"
        '
        'lstFlights
        '
        Me.lstFlights.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFlights.Enabled = False
        Me.lstFlights.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFlights.ItemHeight = 15
        Me.lstFlights.Location = New System.Drawing.Point(8, 45)
        Me.lstFlights.Name = "lstFlights"
        Me.lstFlights.ScrollAlwaysVisible = True
        Me.lstFlights.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstFlights.Size = New System.Drawing.Size(544, 184)
        Me.lstFlights.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnPrintConfig)
        Me.GroupBox2.Controls.Add(Me.txtSource)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(560, 48)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'btnPrintConfig
        '
        Me.btnPrintConfig.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintConfig.Location = New System.Drawing.Point(392, 16)
        Me.btnPrintConfig.Name = "btnPrintConfig"
        Me.btnPrintConfig.Size = New System.Drawing.Size(152, 24)
        Me.btnPrintConfig.TabIndex = 2
        Me.btnPrintConfig.Text = "Print Configuration Data"
        Me.btnPrintConfig.Visible = False
        '
        'txtSource
        '
        Me.txtSource.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSource.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSource.Location = New System.Drawing.Point(80, 16)
        Me.txtSource.MaxLength = 1000
        Me.txtSource.Name = "txtSource"
        Me.txtSource.ReadOnly = True
        Me.txtSource.Size = New System.Drawing.Size(304, 21)
        Me.txtSource.TabIndex = 1
        Me.txtSource.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Source File:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'daAIRCRAFT
        '
        Me.daAIRCRAFT.DeleteCommand = Me.OleDbDeleteCommand1
        Me.daAIRCRAFT.InsertCommand = Me.OleDbInsertCommand1
        Me.daAIRCRAFT.SelectCommand = Me.OleDbSelectCommand1
        Me.daAIRCRAFT.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AIRCRAFT", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Aircraft_ID", "Aircraft_ID"), New System.Data.Common.DataColumnMapping("Aircraft_Name", "Aircraft_Name")})})
        Me.daAIRCRAFT.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM AIRCRAFT WHERE (Aircraft_ID = ?) AND (Aircraft_Name = ? OR ? IS NULL " & _
        "AND Aircraft_Name IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.cnEzTrendsDB
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_Name", System.Data.DataRowVersion.Original, Nothing))
        '
        'cnEzTrendsDB
        '
        Me.cnEzTrendsDB.ConnectionString = "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;Jet OLEDB:Database L" & _
        "ocking Mode=1;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;Data Source=""C:\EzPlot II Proj" & _
        "\EzPlotII 1.0\Source\bin\EzTrends.mdb"";Password=;Jet OLEDB:Engine Type=5;Jet OLED" & _
        "B:Global Bulk Transactions=1;Provider=""Microsoft.Jet.OLEDB.4.0"";Jet OLEDB:System" & _
        " database=;Jet OLEDB:SFP=False;Extended Properties=;Mode=Share Deny None;Jet OLED" & _
        "B:New Database Password=;Jet OLEDB:Create System Database=False;Jet OLEDB:Don't C" & _
        "opy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;User I" & _
        "D=Admin;Jet OLEDB:Encrypt Database=False"
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO AIRCRAFT(Aircraft_Name) VALUES (?)"
        Me.OleDbInsertCommand1.Connection = Me.cnEzTrendsDB
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Aircraft_Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Aircraft_Name"))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT Aircraft_ID, Aircraft_Name FROM AIRCRAFT"
        Me.OleDbSelectCommand1.Connection = Me.cnEzTrendsDB
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE AIRCRAFT SET Aircraft_Name = ? WHERE (Aircraft_ID = ?) AND (Aircraft_Name" & _
        " = ? OR ? IS NULL AND Aircraft_Name IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.cnEzTrendsDB
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Aircraft_Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Aircraft_Name"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_Name", System.Data.DataRowVersion.Original, Nothing))
        '
        'daDATAFILE
        '
        Me.daDATAFILE.DeleteCommand = Me.OleDbDeleteCommand2
        Me.daDATAFILE.InsertCommand = Me.OleDbInsertCommand2
        Me.daDATAFILE.SelectCommand = Me.OleDbSelectCommand2
        Me.daDATAFILE.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "DATAFILE", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Aircraft_ID", "Aircraft_ID"), New System.Data.Common.DataColumnMapping("Data_File_ID", "Data_File_ID"), New System.Data.Common.DataColumnMapping("EDM_Model", "EDM_Model"), New System.Data.Common.DataColumnMapping("File_Name", "File_Name"), New System.Data.Common.DataColumnMapping("File_Path", "File_Path")})})
        Me.daDATAFILE.UpdateCommand = Me.OleDbUpdateCommand2
        '
        'OleDbDeleteCommand2
        '
        Me.OleDbDeleteCommand2.CommandText = "DELETE FROM DATAFILE WHERE (Data_File_ID = ?) AND (Aircraft_ID = ? OR ? IS NULL A" & _
        "ND Aircraft_ID IS NULL) AND (EDM_Model = ? OR ? IS NULL AND EDM_Model IS NULL) A" & _
        "ND (File_Name = ? OR ? IS NULL AND File_Name IS NULL) AND (File_Path = ? OR ? IS" & _
        " NULL AND File_Path IS NULL)"
        Me.OleDbDeleteCommand2.Connection = Me.cnEzTrendsDB
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Data_File_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Data_File_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_ID1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EDM_Model", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EDM_Model", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EDM_Model1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EDM_Model", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Path", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Path", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Path1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Path", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand2
        '
        Me.OleDbInsertCommand2.CommandText = "INSERT INTO DATAFILE(Aircraft_ID, EDM_Model, File_Name, File_Path) VALUES (?, ?, " & _
        "?, ?)"
        Me.OleDbInsertCommand2.Connection = Me.cnEzTrendsDB
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Aircraft_ID", System.Data.OleDb.OleDbType.[Integer], 0, "Aircraft_ID"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("EDM_Model", System.Data.OleDb.OleDbType.VarWChar, 50, "EDM_Model"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("File_Name", System.Data.OleDb.OleDbType.VarWChar, 50, "File_Name"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("File_Path", System.Data.OleDb.OleDbType.VarWChar, 255, "File_Path"))
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "SELECT Aircraft_ID, Data_File_ID, EDM_Model, File_Name, File_Path FROM DATAFILE"
        Me.OleDbSelectCommand2.Connection = Me.cnEzTrendsDB
        '
        'OleDbUpdateCommand2
        '
        Me.OleDbUpdateCommand2.CommandText = "UPDATE DATAFILE SET Aircraft_ID = ?, EDM_Model = ?, File_Name = ?, File_Path = ?" & _
        " WHERE (Data_File_ID = ?) AND (Aircraft_ID = ? OR ? IS NULL AND Aircraft_ID IS NU" & _
        "LL) AND (EDM_Model = ? OR ? IS NULL AND EDM_Model IS NULL) AND (File_Name = ? OR" & _
        " ? IS NULL AND File_Name IS NULL) AND (File_Path = ? OR ? IS NULL AND File_Path " & _
        "IS NULL)"
        Me.OleDbUpdateCommand2.Connection = Me.cnEzTrendsDB
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Aircraft_ID", System.Data.OleDb.OleDbType.[Integer], 0, "Aircraft_ID"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("EDM_Model", System.Data.OleDb.OleDbType.VarWChar, 50, "EDM_Model"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("File_Name", System.Data.OleDb.OleDbType.VarWChar, 50, "File_Name"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("File_Path", System.Data.OleDb.OleDbType.VarWChar, 255, "File_Path"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Data_File_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Data_File_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_ID1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EDM_Model", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EDM_Model", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EDM_Model1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EDM_Model", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Path", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Path", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Path1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Path", System.Data.DataRowVersion.Original, Nothing))
        '
        'daFLTFILE
        '
        Me.daFLTFILE.DeleteCommand = Me.OleDbDeleteCommand3
        Me.daFLTFILE.InsertCommand = Me.OleDbInsertCommand3
        Me.daFLTFILE.SelectCommand = Me.OleDbSelectCommand3
        Me.daFLTFILE.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "FLTFILE", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Crew", "Crew"), New System.Data.Common.DataColumnMapping("Data_File_ID", "Data_File_ID"), New System.Data.Common.DataColumnMapping("Flt_Duration", "Flt_Duration"), New System.Data.Common.DataColumnMapping("Flt_File_ID", "Flt_File_ID"), New System.Data.Common.DataColumnMapping("Flt_Info", "Flt_Info"), New System.Data.Common.DataColumnMapping("Flt_Interval", "Flt_Interval"), New System.Data.Common.DataColumnMapping("Flt_Num", "Flt_Num"), New System.Data.Common.DataColumnMapping("Start_DateTime", "Start_DateTime"), New System.Data.Common.DataColumnMapping("Weather", "Weather")})})
        Me.daFLTFILE.UpdateCommand = Me.OleDbUpdateCommand3
        '
        'OleDbDeleteCommand3
        '
        Me.OleDbDeleteCommand3.CommandText = "DELETE FROM FLTFILE WHERE (Flt_File_ID = ?) AND (Crew = ? OR ? IS NULL AND Crew I" & _
        "S NULL) AND (Data_File_ID = ? OR ? IS NULL AND Data_File_ID IS NULL) AND (Flt_Du" & _
        "ration = ? OR ? IS NULL AND Flt_Duration IS NULL) AND (Flt_Info = ? OR ? IS NULL" & _
        " AND Flt_Info IS NULL) AND (Flt_Interval = ? OR ? IS NULL AND Flt_Interval IS NUL" & _
        "L) AND (Flt_Num = ? OR ? IS NULL AND Flt_Num IS NULL) AND (Start_DateTime = ? OR" & _
        " ? IS NULL AND Start_DateTime IS NULL) AND (Weather = ? OR ? IS NULL AND Weather " & _
        "IS NULL)"
        Me.OleDbDeleteCommand3.Connection = Me.cnEzTrendsDB
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_File_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_File_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Crew", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Crew", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Crew1", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Crew", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Data_File_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Data_File_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Data_File_ID1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Data_File_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Duration", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Duration", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Duration1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Duration", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Info", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Info", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Info1", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Info", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Interval", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Interval", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Interval1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Interval", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Num", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Num", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Num1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Num", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Start_DateTime", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Start_DateTime", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Start_DateTime1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Start_DateTime", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Weather", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Weather", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Weather1", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Weather", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand3
        '
        Me.OleDbInsertCommand3.CommandText = "INSERT INTO FLTFILE(Crew, Data_File_ID, Flt_Duration, Flt_Info, Flt_Interval, Fl" & _
        "t_Num, Start_DateTime, Weather) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand3.Connection = Me.cnEzTrendsDB
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Crew", System.Data.OleDb.OleDbType.VarWChar, 100, "Crew"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Data_File_ID", System.Data.OleDb.OleDbType.[Integer], 0, "Data_File_ID"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Flt_Duration", System.Data.OleDb.OleDbType.[Double], 0, "Flt_Duration"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Flt_Info", System.Data.OleDb.OleDbType.VarWChar, 100, "Flt_Info"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Flt_Interval", System.Data.OleDb.OleDbType.SmallInt, 0, "Flt_Interval"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Flt_Num", System.Data.OleDb.OleDbType.SmallInt, 0, "Flt_Num"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Start_DateTime", System.Data.OleDb.OleDbType.DBDate, 0, "Start_DateTime"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Weather", System.Data.OleDb.OleDbType.VarWChar, 100, "Weather"))
        '
        'OleDbSelectCommand3
        '
        Me.OleDbSelectCommand3.CommandText = "SELECT Crew, Data_File_ID, Flt_Duration, Flt_File_ID, Flt_Info, Flt_Interval, Flt" & _
        "_Num, Start_DateTime, Weather FROM FLTFILE"
        Me.OleDbSelectCommand3.Connection = Me.cnEzTrendsDB
        '
        'OleDbUpdateCommand3
        '
        Me.OleDbUpdateCommand3.CommandText = "UPDATE FLTFILE SET Crew = ?, Data_File_ID = ?, Flt_Duration = ?, Flt_Info = ?, F" & _
        "lt_Interval = ?, Flt_Num = ?, Start_DateTime = ?, Weather = ? WHERE (Flt_File_ID " & _
        "= ?) AND (Crew = ? OR ? IS NULL AND Crew IS NULL) AND (Data_File_ID = ? OR ? IS " & _
        "NULL AND Data_File_ID IS NULL) AND (Flt_Duration = ? OR ? IS NULL AND Flt_Durati" & _
        "on IS NULL) AND (Flt_Info = ? OR ? IS NULL AND Flt_Info IS NULL) AND (Flt_Interv" & _
        "al = ? OR ? IS NULL AND Flt_Interval IS NULL) AND (Flt_Num = ? OR ? IS NULL AND " & _
        "Flt_Num IS NULL) AND (Start_DateTime = ? OR ? IS NULL AND Start_DateTime IS NULL" & _
        ") AND (Weather = ? OR ? IS NULL AND Weather IS NULL)"
        Me.OleDbUpdateCommand3.Connection = Me.cnEzTrendsDB
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Crew", System.Data.OleDb.OleDbType.VarWChar, 100, "Crew"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Data_File_ID", System.Data.OleDb.OleDbType.[Integer], 0, "Data_File_ID"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Flt_Duration", System.Data.OleDb.OleDbType.[Double], 0, "Flt_Duration"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Flt_Info", System.Data.OleDb.OleDbType.VarWChar, 100, "Flt_Info"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Flt_Interval", System.Data.OleDb.OleDbType.SmallInt, 0, "Flt_Interval"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Flt_Num", System.Data.OleDb.OleDbType.SmallInt, 0, "Flt_Num"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Start_DateTime", System.Data.OleDb.OleDbType.DBDate, 0, "Start_DateTime"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Weather", System.Data.OleDb.OleDbType.VarWChar, 100, "Weather"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_File_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_File_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Crew", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Crew", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Crew1", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Crew", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Data_File_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Data_File_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Data_File_ID1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Data_File_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Duration", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Duration", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Duration1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Duration", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Info", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Info", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Info1", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Info", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Interval", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Interval", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Interval1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Interval", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Num", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Num", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Flt_Num1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Flt_Num", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Start_DateTime", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Start_DateTime", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Start_DateTime1", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Start_DateTime", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Weather", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Weather", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Weather1", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Weather", System.Data.DataRowVersion.Original, Nothing))
        '
        'btnOpenFile
        '
        Me.btnOpenFile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenFile.Location = New System.Drawing.Point(288, 408)
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Size = New System.Drawing.Size(128, 25)
        Me.btnOpenFile.TabIndex = 6
        Me.btnOpenFile.Text = "Open a New File"
        '
        'frmArchives
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(562, 443)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOpenFile)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdBack)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmArchives"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Decompress Archive Files"
        Me.GroupBox1.ResumeLayout(False)
        Me.gpSelect.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
