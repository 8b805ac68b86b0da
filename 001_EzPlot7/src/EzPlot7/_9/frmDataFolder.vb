Imports System.IO

Namespace EzPlot7._9
    ''' <summary>
    ''' Start menu > Browse: chooses the data folder and writes it on the first line of
    ''' DataFolder.CFG, where Module1.setDataFolder reads it.
    ''' </summary>
    Public Class frmDataFolder
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' The controls are created inline with New, so they already exist when the constructor
        ''' sets their bounds.
        ''' </summary>
        Friend WithEvents txtFolder As New TextBox
        Friend WithEvents btnBrowse As New Button
        Friend WithEvents btnOK As New Button
        Friend WithEvents btnCancel As New Button

        Public Sub New()
            Me.Text = "Data Folder"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ClientSize = New Size(420, 80)
            txtFolder.SetBounds(12, 12, 315, 20)
            btnBrowse.SetBounds(333, 10, 75, 23)
            btnBrowse.Text = "Browse..."
            btnOK.SetBounds(252, 45, 75, 23)
            btnOK.Text = "OK"
            btnCancel.SetBounds(333, 45, 75, 23)
            btnCancel.Text = "Cancel"
            ' Cancel closes the dialog without writing anything. OK has no DialogResult of its
            ' own, so its handler can refuse to close.
            btnCancel.DialogResult = DialogResult.Cancel
            Me.AcceptButton = btnOK
            Me.CancelButton = btnCancel
            Me.Controls.AddRange(New Control() {txtFolder, btnBrowse, btnOK, btnCancel})
            ' setDataFolder runs first so that DataFolderDir holds what it reads before the box is
            ' filled.
            setDataFolder()
            txtFolder.Text = DataFolderDir
        End Sub

        Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
            Dim dlg As New FolderBrowserDialog
            ' The browser opens at the typed path. If the user cancels it, the text is left
            ' unchanged.
            dlg.SelectedPath = txtFolder.Text
            If dlg.ShowDialog() = DialogResult.OK Then txtFolder.Text = dlg.SelectedPath
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
            ' Returning without setting DialogResult keeps the dialog open for another try.
            If Not Directory.Exists(txtFolder.Text) Then
                MessageBox.Show("The folder does not exist.")
                Return
            End If
            ' WriteAllText replaces the whole file with this one line. ApplicationDir is joined
            ' with no separator added, so it must end with one.
            File.WriteAllText(ApplicationDir & "DataFolder.CFG", txtFolder.Text & vbCrLf)
            ' Reading the file back updates DataFolderDir before the caller sees OK.
            setDataFolder()
            Me.DialogResult = DialogResult.OK
        End Sub
    End Class
End Namespace
