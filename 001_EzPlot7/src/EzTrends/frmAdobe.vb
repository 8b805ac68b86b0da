Namespace EzTrends
    ''' <summary>
    ''' Shown by the splash when the help document cannot be opened.
    ''' </summary>
    Public Class frmAdobe
        Inherits System.Windows.Forms.Form

        Friend WithEvents lblAdobe As New Label
        Friend WithEvents btnOK As New Button

        ''' <summary>
        ''' The form is built entirely in code as a fixed, centred dialog.
        ''' </summary>
        Public Sub New()
            Me.Text = "EzTrends Help"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ClientSize = New Size(360, 110)
            lblAdobe.SetBounds(12, 12, 336, 50)
            ' The message names the help file the user needs a reader for.
            lblAdobe.Text = "Unable to show Help. Help requires Adobe Acrobat Reader." & vbCrLf & _
                "Please install a PDF reader to view EzTrendsHelp.pdf."
            btnOK.SetBounds(273, 75, 75, 23)
            btnOK.Text = "OK"
            ' Setting DialogResult closes the modal dialog when OK is clicked.
            btnOK.DialogResult = DialogResult.OK
            ' Pressing Enter does the same.
            Me.AcceptButton = btnOK
            Me.Controls.AddRange(New Control() {lblAdobe, btnOK})
        End Sub
    End Class
End Namespace
