Option Strict On
Option Explicit On 

Namespace EzTrends
Public Class frmProperties

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Set to True only after the database row has been updated, so the caller can read it once the
    ''' dialog closes.
    ''' </summary>
    Public changePath As Boolean = False    
    Private Sub btnChangePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePath.Click
        ' Create a dialog to specify the file name and its location.  
        ' The combination of both forms the path of the new data file.
        Dim dlgChangePath As New OpenFileDialog        
        dlgChangePath.InitialDirectory = DataFolderDir
        dlgChangePath.RestoreDirectory = True

        ' Open the dialogue box.
        If dlgChangePath.ShowDialog() = DialogResult.OK Then
            

            ' Get the complete file path from the dialog box.
            ' The format of the complete path is "c:\file path\filename".
            Dim filePathName As String = dlgChangePath.FileName

            ' Getting the file name and its folder from the complete path.
            ' For "C:\Flights\F1.dat" this gives "F1.dat" and the folder "C:\Flights".
            Dim fileName As String = IO.Path.GetFileName(filePathName)

            Dim newPath As String = IO.Path.GetDirectoryName(filePathName)

            ' The comparison is case-sensitive, and the record can only be moved to another
            ' folder, never renamed.
            If fileName <> txtFile.Text Then
                MessageBox.Show("Sorry, file name should be the same as the original one.", "EzTrends", MessageBoxButtons.OK)
                Exit Sub
            Else
                If newPath = txtPath.Text Then
                    MessageBox.Show("The new path is the same as the original one. It doesn't need to change.", "EzTrends", MessageBoxButtons.OK)
                    Exit Sub
                Else
                    Call ChangeFilePath(newPath)
                End If
            End If
        End If


    End Sub

    Private Sub ChangeFilePath(ByVal filePath As String)
        Dim sFilePathName As String
        sFilePathName = IO.Path.Combine(Application.StartupPath, "EzTrends.mdb")

        Dim sConnectionString, sSQL As String
        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & sFilePathName & ";" & _
                            "Persist Security Info=True;" & _
                            "Jet OLEDB:Database Password=<password>"

        Dim pDbCon As New OleDb.OleDbConnection(sConnectionString)
        ' Matching on both old path and name moves only this file's rows; other files in the same
        ' folder keep their path.
        sSQL = "UPDATE DATAFILE SET File_Path = ? WHERE File_Path = ?" & _
                 " AND File_Name = ?"

        Dim pDbData As New OleDb.OleDbCommand(sSQL, pDbCon)
        ' OLE DB binds "?" by position and ignores these names, so the add order must match the
        ' placeholder order.
        pDbData.Parameters.AddWithValue("@NewPath", filePath)
        pDbData.Parameters.AddWithValue("@OldPath", txtPath.Text)
        pDbData.Parameters.AddWithValue("@FileName", txtFile.Text)

        Dim iEffectCount As Integer

        Try
            pDbCon.Open()
            iEffectCount = pDbData.ExecuteNonQuery

            ' Zero rows means no record had this path and name, and the form is left unchanged.
            If iEffectCount > 0 Then
                ' Change the file path in form
                txtPath.Text = filePath

                changePath = True
                MessageBox.Show("File location has been changed.", "EzTrends", MessageBoxButtons.OK)
            Else
                MessageBox.Show("File location has not been changed.", "EzTrends", MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK)
        Finally
            pDbCon.Close()
        End Try
        
    End Sub
End Class
End Namespace
