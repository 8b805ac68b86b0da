Namespace EzTrends
    ''' <summary>
    ''' Help > About: program name, version and copyright.
    ''' </summary>
    Public Class frmAbout
        Inherits System.Windows.Forms.Form

        Friend WithEvents lblAbout As New Label
        Friend WithEvents btnOK As New Button

        ''' <summary>
        ''' All controls are placed in code, and no designer file is used.
        ''' </summary>
        Public Sub New()
            Me.Text = "About EzTrends"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ClientSize = New Size(360, 150)
            lblAbout.SetBounds(12, 12, 336, 90)
            ' The version shown comes from Application.ProductVersion.
            lblAbout.Text = "TELVERIA EzTrends" & vbCrLf & "Version " & Application.ProductVersion & vbCrLf & vbCrLf & _
                "Copyright © 1999 - 2011 TorreMex. All Rights Reserved."
            btnOK.SetBounds(273, 115, 75, 23)
            btnOK.Text = "OK"
            ' Setting the button's DialogResult closes the dialog when it is shown modally, so no
            ' Click handler is needed.
            btnOK.DialogResult = DialogResult.OK
            ' Enter also presses OK.
            Me.AcceptButton = btnOK
            Me.Controls.AddRange(New Control() {lblAbout, btnOK})
        End Sub
    End Class
End Namespace
