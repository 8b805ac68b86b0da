Namespace EzPlot7._9
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProperties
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

    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFltNum As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAircraftID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnChangePath As System.Windows.Forms.Button
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daDATAFILE As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents cnEzTrendsDB As System.Data.OleDb.OleDbConnection
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProperties))
        Me.label1 = New System.Windows.Forms.Label
        Me.txtFile = New System.Windows.Forms.TextBox
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFltNum = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAircraftID = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDuration = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtModel = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnChangePath = New System.Windows.Forms.Button
        Me.daDATAFILE = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.cnEzTrendsDB = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(24, 96)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(144, 23)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Data File of the Flight:"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(168, 96)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.ReadOnly = True
        Me.txtFile.Size = New System.Drawing.Size(248, 20)
        Me.txtFile.TabIndex = 1
        Me.txtFile.TabStop = False
        Me.txtFile.Text = ""
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(168, 128)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(248, 20)
        Me.txtPath.TabIndex = 3
        Me.txtPath.TabStop = False
        Me.txtPath.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Location of the Data File:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFltNum
        '
        Me.txtFltNum.Location = New System.Drawing.Point(168, 160)
        Me.txtFltNum.Name = "txtFltNum"
        Me.txtFltNum.ReadOnly = True
        Me.txtFltNum.Size = New System.Drawing.Size(248, 20)
        Me.txtFltNum.TabIndex = 5
        Me.txtFltNum.TabStop = False
        Me.txtFltNum.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Flight Number:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAircraftID
        '
        Me.txtAircraftID.Location = New System.Drawing.Point(168, 64)
        Me.txtAircraftID.Name = "txtAircraftID"
        Me.txtAircraftID.ReadOnly = True
        Me.txtAircraftID.Size = New System.Drawing.Size(248, 20)
        Me.txtAircraftID.TabIndex = 7
        Me.txtAircraftID.TabStop = False
        Me.txtAircraftID.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 23)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Aircraft ID:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDuration
        '
        Me.txtDuration.Location = New System.Drawing.Point(168, 192)
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.ReadOnly = True
        Me.txtDuration.Size = New System.Drawing.Size(248, 20)
        Me.txtDuration.TabIndex = 9
        Me.txtDuration.TabStop = False
        Me.txtDuration.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 23)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Duration of the Flight:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(168, 224)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.ReadOnly = True
        Me.txtModel.Size = New System.Drawing.Size(248, 20)
        Me.txtModel.TabIndex = 15
        Me.txtModel.TabStop = False
        Me.txtModel.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(24, 224)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 23)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "EDM Model:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(248, 264)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "OK"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(16, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(538, 4)
        Me.Panel1.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(88, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(384, 18)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Summary Information of the Flight"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnChangePath
        '
        Me.btnChangePath.Location = New System.Drawing.Point(432, 128)
        Me.btnChangePath.Name = "btnChangePath"
        Me.btnChangePath.Size = New System.Drawing.Size(120, 23)
        Me.btnChangePath.TabIndex = 19
        Me.btnChangePath.Text = "Change the file path"
        '
        'daDATAFILE
        '
        Me.daDATAFILE.DeleteCommand = Me.OleDbDeleteCommand1
        Me.daDATAFILE.InsertCommand = Me.OleDbInsertCommand1
        Me.daDATAFILE.SelectCommand = Me.OleDbSelectCommand1
        Me.daDATAFILE.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "DATAFILE", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Data_File_ID", "Data_File_ID"), New System.Data.Common.DataColumnMapping("File_Path", "File_Path")})})
        Me.daDATAFILE.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM DATAFILE WHERE (Data_File_ID = ?) AND (File_Path = ? OR ? IS NULL AN" & _
            "D File_Path IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.cnEzTrendsDB
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Data_File_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Data_File_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Path", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Path", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Path1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Path", System.Data.DataRowVersion.Original, Nothing))
        '
        'cnEzTrendsDB
        '
        Me.cnEzTrendsDB.ConnectionString = "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;Jet OLEDB:Database L" & _
            "ocking Mode=0;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Data Source=""C:\SRC\EzTrends\E" & _
            "zTrends\bin\EzTrends.mdb"";Password=;Jet OLEDB:Engine Type=4;Jet OLEDB:Global Bu" & _
            "lk Transactions=1;Provider=""Microsoft.Jet.OLEDB.4.0"";Jet OLEDB:System database=;" & _
            "Jet OLEDB:SFP=False;Extended Properties=;Mode=Share Deny None;Jet OLEDB:New Data" & _
            "base Password=;Jet OLEDB:Create System Database=False;Jet OLEDB:Don't Copy Local" & _
            "e on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;User ID=Admin;" & _
            "Jet OLEDB:Encrypt Database=False"
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO DATAFILE(File_Path) VALUES (?)"
        Me.OleDbInsertCommand1.Connection = Me.cnEzTrendsDB
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("File_Path", System.Data.OleDb.OleDbType.VarWChar, 255, "File_Path"))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT Data_File_ID, File_Path FROM DATAFILE"
        Me.OleDbSelectCommand1.Connection = Me.cnEzTrendsDB
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE DATAFILE SET File_Path = ? WHERE (Data_File_ID = ?) AND (File_Path = ? OR" & _
            " ? IS NULL AND File_Path IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.cnEzTrendsDB
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("File_Path", System.Data.OleDb.OleDbType.VarWChar, 255, "File_Path"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Data_File_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Data_File_ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Path", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Path", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File_Path1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File_Path", System.Data.DataRowVersion.Original, Nothing))
        '
        'frmProperties
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(578, 295)
        Me.Controls.Add(Me.btnChangePath)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.txtDuration)
        Me.Controls.Add(Me.txtAircraftID)
        Me.Controls.Add(Me.txtFltNum)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProperties"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Flight Properties"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
