' Lets the user relocate a data file whose name and stored path are shown on the form. A file
' dialog picks the new location. The chosen name must match the one displayed before a
' parameterized UPDATE rewrites the file's path in the DATAFILE table. That table lives in the
' database beside the executable. On success the path box and the changePath flag are updated, so
' the caller can see the change after the form closes.
Imports System.Data.OleDb

Namespace EzPlot7._9
Public Class frmProperties
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region
    ''' <summary>
    ''' Becomes True only after an update reports exactly one row changed; it is never reset within
    ''' this form.
    ''' </summary>
    Public changePath As Boolean = False

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub

    Private Sub btnChangePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePath.Click
        Dim ofd As New OpenFileDialog
        Dim fileName As String
        Dim subFileName As String
        Dim filePath As String
        Dim pathEnd As Integer


        ofd.InitialDirectory = Module1.DataFolderDir
        ofd.RestoreDirectory = True

        Dim res As DialogResult
        res = ofd.ShowDialog()
        If res = DialogResult.OK Then

            fileName = ofd.FileName

            ' For example, "C:\Data\run1.csv" gives subFileName "run1.csv" and filePath "C:\Data",
            ' with no trailing backslash.
            pathEnd = fileName.LastIndexOf("\")
            subFileName = fileName.Substring(pathEnd + 1) 'Name of the file without path
            filePath = fileName.Substring(0, pathEnd)

            ' Only the folder may change; the comparison is case-sensitive, so "RUN1.csv" versus
            ' "run1.csv" is rejected.
            If subFileName = txtFile.Text Then
                ChangeFilePath(filePath)
            Else
                MessageBox.Show("Sorry, file name is different from the original one.", "EzTrends", MessageBoxButtons.OK)
            End If

        End If

    End Sub

    Private Sub ChangeFilePath(ByVal filePath As String)
        Dim rowsEffected As Integer
        Dim exeName As String = Application.StartupPath
        ' The database is found relative to the startup folder, not DataFolderDir.
        Dim mdbName As String = exeName & "\EzTrends.mdb"

        Try
            '*****************************************************************
            'Change the Connection String
            '*****************************************************************
            cnEzTrendsDB.ConnectionString = _
            "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;" & _
            "Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;" & _
            "Data Source=" & mdbName & _
            ";Password=;Jet OLEDB:Engine Type=5;Jet OLEDB:Global Bulk Transactions=1;" & _
            "Provider=""Microsoft.Jet.OLEDB.4.0"";Jet OLEDB:System database=;" & _
            "Jet OLEDB:SFP=False;Extended Properties=;Mode=Share Deny None;" & _
            "Jet OLEDB:New Database Password=;Jet OLEDB:Create System Database=False;" & _
            "Jet OLEDB:Don't Copy Locale on Compact=False;" & _
            "Jet OLEDB:Compact Without Replica Repair=False;User ID=Admin;" & _
            "Jet OLEDB:Encrypt Database=False"

            cnEzTrendsDB.Open()
            ' OleDb binds "?" placeholders by position, so the parameters must be added in the
            ' order new path, old path, file name; their names are ignored.
            daDATAFILE.UpdateCommand.CommandText = "UPDATE DATAFILE SET File_Path = ?" & _
            " WHERE File_Path = ?" & _
            " AND File_Name = ?"
            ' Clearing first stops parameters from a previous click from piling up ahead of the
            ' new ones.
            daDATAFILE.UpdateCommand.Parameters.Clear()
            daDATAFILE.UpdateCommand.Parameters.AddWithValue("File_Path", filePath)
            daDATAFILE.UpdateCommand.Parameters.AddWithValue("Old_File_Path", txtPath.Text)
            daDATAFILE.UpdateCommand.Parameters.AddWithValue("File_Name", txtFile.Text)
            rowsEffected = daDATAFILE.UpdateCommand.ExecuteNonQuery()


            ' Any count other than one is reported as not changed and leaves the path box and flag
            ' untouched.
            If rowsEffected = 1 Then
                txtPath.Text = filePath
                changePath = True
                MessageBox.Show("File Location has been changed.", "EzTrends", MessageBoxButtons.OK)
            Else
                MessageBox.Show("File Location was not changed.", "EzTrends", MessageBoxButtons.OK)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' Runs on success and after the Exit Sub in Catch, so the connection is always closed.
            cnEzTrendsDB.Close()

        End Try

    End Sub
End Class
End Namespace
