Namespace EzPlot7._9
Partial Class frmDisplayFlights
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDisplayFlights))
        Me.lvwFlights = New System.Windows.Forms.ListView
        Me.cmdPlot = New System.Windows.Forms.Button
        Me.cmdback = New System.Windows.Forms.Button
        Me.daAIRCRAFT = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.cnEzTrendsDB = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.DsAIRCRAFT1 = New EzPlot7._9.dsAIRCRAFT
        Me.daDATAFILE = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand2 = New System.Data.OleDb.OleDbCommand
        Me.DsDATAFILE1 = New EzPlot7._9.dsDATAFILE
        Me.daFLTFILE = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand3 = New System.Data.OleDb.OleDbCommand
        Me.DsFLTFILE1 = New EzPlot7._9.dsFLTFILE
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tbnPropery = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.btnDelete = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.btnTrends = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.btnUpdate = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.btnCompact = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.tbnBack = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.txtCheck = New System.Windows.Forms.TextBox
        Me.dgData = New System.Windows.Forms.DataGrid
        CType(Me.DsAIRCRAFT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsDATAFILE1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsFLTFILE1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lvwFlights
        '
        Me.lvwFlights.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvwFlights.Location = New System.Drawing.Point(8, 48)
        Me.lvwFlights.MultiSelect = False
        Me.lvwFlights.Name = "lvwFlights"
        Me.lvwFlights.Size = New System.Drawing.Size(544, 280)
        Me.lvwFlights.TabIndex = 0
        '
        'cmdPlot
        '
        Me.cmdPlot.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdPlot.Location = New System.Drawing.Point(208, 392)
        Me.cmdPlot.Name = "cmdPlot"
        Me.cmdPlot.Size = New System.Drawing.Size(120, 24)
        Me.cmdPlot.TabIndex = 17
        Me.cmdPlot.Text = "Plot the Flight"
        '
        'cmdback
        '
        Me.cmdback.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdback.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdback.Location = New System.Drawing.Point(416, 392)
        Me.cmdback.Name = "cmdback"
        Me.cmdback.Size = New System.Drawing.Size(120, 24)
        Me.cmdback.TabIndex = 20
        Me.cmdback.Text = "Back"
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
            "ocking Mode=1;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Data Source=""C:\EzPlot II Pro" & _
            "j\EzPlotII 1.0\Source\bin\EzTrends.mdb"";Password=;Jet OLEDB:Engine Type=5;Jet OL" & _
            "EDB:Global Bulk Transactions=1;Provider=""Microsoft.Jet.OLEDB.4.0"";Jet OLEDB:Syst" & _
            "em database=;Jet OLEDB:SFP=False;Extended Properties=;Mode=Share Deny None;Jet OL" & _
            "EDB:New Database Password=;Jet OLEDB:Create System Database=False;Jet OLEDB:Don'" & _
            "t Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Us" & _
            "er ID=Admin;Jet OLEDB:Encrypt Database=False"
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
        Me.OleDbUpdateCommand1.CommandText = "UPDATE AIRCRAFT SET Aircraft_Name = ? WHERE (Aircraft_ID = ?) AND (Aircraft_Name " & _
            "= ? OR ? IS NULL AND Aircraft_Name IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.cnEzTrendsDB
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Aircraft_Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Aircraft_Name"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Aircraft_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Aircraft_Name", System.Data.DataRowVersion.Original, Nothing))
        '
        'DsAIRCRAFT1
        '
        Me.DsAIRCRAFT1.DataSetName = "dsAIRCRAFT"
        Me.DsAIRCRAFT1.Locale = New System.Globalization.CultureInfo("en-US")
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
        Me.OleDbDeleteCommand2.CommandText = "DELETE FROM DATAFILE WHERE (Data_File_ID = ?) AND (Aircraft_ID = ? OR ? IS NULL " & _
            "AND Aircraft_ID IS NULL) AND (EDM_Model = ? OR ? IS NULL AND EDM_Model IS NULL) " & _
            "AND (File_Name = ? OR ? IS NULL AND File_Name IS NULL) AND (File_Path = ? OR ? I" & _
            "S NULL AND File_Path IS NULL)"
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
        Me.OleDbUpdateCommand2.CommandText = "UPDATE DATAFILE SET Aircraft_ID = ?, EDM_Model = ?, File_Name = ?, File_Path = ? " & _
            "WHERE (Data_File_ID = ?) AND (Aircraft_ID = ? OR ? IS NULL AND Aircraft_ID IS NU" & _
            "LL) AND (EDM_Model = ? OR ? IS NULL AND EDM_Model IS NULL) AND (File_Name = ? OR" & _
            " ? IS NULL AND File_Name IS NULL) AND (File_Path = ? OR ? IS NULL AND File_Path I" & _
            "S NULL)"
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
        'DsDATAFILE1
        '
        Me.DsDATAFILE1.DataSetName = "dsDATAFILE"
        Me.DsDATAFILE1.Locale = New System.Globalization.CultureInfo("en-US")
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
            " AND Flt_Info IS NULL) AND (Flt_Interval = ? OR ? IS NULL AND Flt_Interval IS NU" & _
            "LL) AND (Flt_Num = ? OR ? IS NULL AND Flt_Num IS NULL) AND (Start_DateTime = ? O" & _
            "R ? IS NULL AND Start_DateTime IS NULL) AND (Weather = ? OR ? IS NULL AND Weathe" & _
            "r IS NULL)"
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
        Me.OleDbInsertCommand3.CommandText = "INSERT INTO FLTFILE(Crew, Data_File_ID, Flt_Duration, Flt_Info, Flt_Interval, Flt" & _
            "_Num, Start_DateTime, Weather) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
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
        Me.OleDbUpdateCommand3.CommandText = "UPDATE FLTFILE SET Crew = ?, Data_File_ID = ?, Flt_Duration = ?, Flt_Info = ?, Fl" & _
            "t_Interval = ?, Flt_Num = ?, Start_DateTime = ?, Weather = ? WHERE (Flt_File_ID " & _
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
        'DsFLTFILE1
        '
        Me.DsFLTFILE1.DataSetName = "dsFLTFILE"
        Me.DsFLTFILE1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbnPropery, Me.ToolBarButton1, Me.btnDelete, Me.ToolBarButton2, Me.btnTrends, Me.ToolBarButton3, Me.btnUpdate, Me.ToolBarButton4, Me.btnCompact, Me.ToolBarButton5, Me.tbnBack, Me.ToolBarButton6})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(60, 50)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(560, 44)
        Me.ToolBar1.TabIndex = 22
        '
        'tbnPropery
        '
        Me.tbnPropery.ImageIndex = 8
        Me.tbnPropery.Tag = "Property"
        Me.tbnPropery.Text = "Properties"
        Me.tbnPropery.ToolTipText = "Look at the properties of the selected flight"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnDelete
        '
        Me.btnDelete.ImageIndex = 10
        Me.btnDelete.Tag = "Delete"
        Me.btnDelete.Text = "Delete "
        Me.btnDelete.ToolTipText = "Delete the selected flight"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnTrends
        '
        Me.btnTrends.ImageIndex = 12
        Me.btnTrends.Tag = "Data Trends"
        Me.btnTrends.Text = "Data Trends"
        Me.btnTrends.ToolTipText = "Do DataTrends Reprot and Chart for each Aircraft"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnUpdate
        '
        Me.btnUpdate.ImageIndex = 3
        Me.btnUpdate.Tag = "Update"
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.ToolTipText = "Update the flights in the database"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnCompact
        '
        Me.btnCompact.ImageIndex = 14
        Me.btnCompact.Tag = "Compact DB"
        Me.btnCompact.Text = "Compact "
        Me.btnCompact.ToolTipText = "Compact the database"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbnBack
        '
        Me.tbnBack.ImageIndex = 6
        Me.tbnBack.Tag = "Back"
        Me.tbnBack.Text = "Back"
        Me.tbnBack.ToolTipText = "Back to Main Menu"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Controls.Add(Me.txtCheck)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 336)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(544, 48)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 30)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(528, 10)
        Me.ProgressBar1.TabIndex = 2
        '
        'txtCheck
        '
        Me.txtCheck.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCheck.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCheck.Location = New System.Drawing.Point(8, 14)
        Me.txtCheck.Name = "txtCheck"
        Me.txtCheck.ReadOnly = True
        Me.txtCheck.Size = New System.Drawing.Size(304, 13)
        Me.txtCheck.TabIndex = 3
        Me.txtCheck.Text = ""
        '
        'dgData
        '
        Me.dgData.DataMember = ""
        Me.dgData.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgData.Location = New System.Drawing.Point(8, 392)
        Me.dgData.Name = "dgData"
        Me.dgData.Size = New System.Drawing.Size(32, 24)
        Me.dgData.TabIndex = 24
        Me.dgData.Visible = False
        '
        'frmDisplayFlights
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(560, 421)
        Me.Controls.Add(Me.dgData)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.cmdback)
        Me.Controls.Add(Me.cmdPlot)
        Me.Controls.Add(Me.lvwFlights)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDisplayFlights"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Flights and Plot Selected Flight"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DsAIRCRAFT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsDATAFILE1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsFLTFILE1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents lvwFlights As System.Windows.Forms.ListView
    Friend WithEvents cmdPlot As System.Windows.Forms.Button
    Friend WithEvents cmdback As System.Windows.Forms.Button
    Friend WithEvents daAIRCRAFT As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents DsAIRCRAFT1 As EzPlot7._9.dsAIRCRAFT
    Friend WithEvents daDATAFILE As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents DsDATAFILE1 As EzPlot7._9.dsDATAFILE
    Friend WithEvents daFLTFILE As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents DsFLTFILE1 As EzPlot7._9.dsFLTFILE
    Friend WithEvents cnEzTrendsDB As System.Data.OleDb.OleDbConnection
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbnBack As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtCheck As System.Windows.Forms.TextBox
    Friend WithEvents tbnPropery As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnTrends As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents dgData As System.Windows.Forms.DataGrid
    Friend WithEvents btnUpdate As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnCompact As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
End Class
End Namespace
