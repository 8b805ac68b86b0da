Namespace EzTrends
    ''' <summary>
    ''' Help > Instructions of the Decompress Archive Files screen.
    ''' </summary>
    Public Class frmArchiveInstruct
        Inherits System.Windows.Forms.Form

        Friend WithEvents lblInstruct As New Label
        Friend WithEvents btnClose As New Button

        ''' <summary>
        ''' The form is built in code as a fixed dialog without minimize or maximize boxes.
        ''' </summary>
        Public Sub New()
            Me.Text = "Instructions"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ClientSize = New Size(420, 190)
            lblInstruct.SetBounds(12, 12, 396, 135)
            ' The steps describe the archive screen's buttons by their captions. They must be
            ' updated if those captions change.
            lblInstruct.Text = "1. Click ""Open a New File"" and choose a .TELVERIA, .DAT, .JPI, CSV or Palm .PDB file." & vbCrLf & _
                "2. The flights of the file are listed. Select one or more flights (press Ctrl or Shift and click), " & _
                "or use ""Select All Flights"" and ""Clear All Selections""." & vbCrLf & _
                "3. Click ""Load the Flight(s)"" to show the graphs and data of the selected flights." & vbCrLf & _
                "4. ""Back to Main Menu"" returns to the start menu."
            btnClose.SetBounds(333, 155, 75, 23)
            btnClose.Text = "Close"
            ' When the form is shown modally, this DialogResult alone closes it.
            btnClose.DialogResult = DialogResult.OK
            Me.AcceptButton = btnClose
            Me.Controls.AddRange(New Control() {lblInstruct, btnClose})
        End Sub

        ''' <summary>
        ''' Calling Close closes the form even when it is shown modelessly, where DialogResult has
        ''' no effect.
        ''' </summary>
        Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
            Me.Close()
        End Sub
    End Class
End Namespace
