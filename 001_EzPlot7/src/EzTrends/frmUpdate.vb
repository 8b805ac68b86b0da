' Collects a folder path and three option flags from the user, closes, then hands them to
' subscribers through the getUpdateCondition event; cancelling closes without raising it.
Option Strict Off
Option Explicit On
Namespace EzTrends
Public Class frmUpdate
    Inherits System.Windows.Forms.Form

    Public Event getUpdateCondition(ByVal dir_str As String, ByVal chk_sub As Boolean, ByVal chk_delete As Boolean, ByVal chk_retrieve As Boolean)

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        ' The control values are copied into locals before the form closes, so the event still
        ' carries them afterwards.
        Dim dir_str As String
        Dim chk_sub As Boolean
        Dim chk_delete As Boolean
        Dim chk_retrieve As Boolean


        dir_str = txtFolder.Text
        chk_sub = chkSubfolder.Checked
        chk_delete = chkDelete.Checked
        chk_retrieve = chkRetrieve.Checked
        Me.Close()
        ' Lets pending window messages run, so the close is processed before subscribers start
        ' their work.
        Application.DoEvents()
        RaiseEvent getUpdateCondition(dir_str, chk_sub, chk_delete, chk_retrieve)

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Dim dlg As New FolderBrowserDialog
        dlg.Description = "Please select a folder which contains the data files."
        dlg.RootFolder = Environment.SpecialFolder.MyComputer
        dlg.ShowNewFolderButton = False
        dlg.SelectedPath = DataFolderDir

        ' Cancelling the dialog clears the folder box rather than keeping the earlier path.
        If dlg.ShowDialog() = DialogResult.OK Then
            Me.txtFolder.Text = dlg.SelectedPath
        Else
            Me.txtFolder.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Closes without raising getUpdateCondition, so subscribers receive nothing.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub


End Class
End Namespace
