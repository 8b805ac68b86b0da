Namespace EzTrends
    ''' <summary>
    ''' EDM950 files: asks for the fuel-flow K factor (KF_ff) and the RPM factor (RF_rpm) that
    ''' DrawData.CalculateUSDFFRPMbyFactors scales by. 10000 and 4 leave the values unchanged.
    ''' </summary>
    Public Class frmInputKFactor
        Inherits System.Windows.Forms.Form

        Friend WithEvents lblKFactor As New Label
        Friend WithEvents txtKFactor As New TextBox
        Friend WithEvents lblRPMFactor As New Label
        Friend WithEvents txtRPMFactor As New TextBox
        Friend WithEvents btnOK As New Button

        Public Sub New()
            Me.Text = "EDM950 K Factor"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            ' With no control box there is no title-bar close button, so OK is the visible way
            ' out.
            Me.ControlBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ClientSize = New Size(300, 110)
            lblKFactor.SetBounds(12, 15, 160, 20)
            lblKFactor.Text = "Fuel Flow K Factor:"
            txtKFactor.SetBounds(180, 12, 108, 20)
            txtKFactor.Text = "10000"
            lblRPMFactor.SetBounds(12, 45, 160, 20)
            lblRPMFactor.Text = "RPM Factor:"
            txtRPMFactor.SetBounds(180, 42, 108, 20)
            txtRPMFactor.Text = "4"
            btnOK.SetBounds(213, 78, 75, 23)
            btnOK.Text = "OK"
            ' Enter runs btnOK_Click. btnOK has no DialogResult, so the form closes only through
            ' the Close call in the handler.
            Me.AcceptButton = btnOK
            Me.Controls.AddRange(New Control() {lblKFactor, txtKFactor, lblRPMFactor, txtRPMFactor, btnOK})
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
            ' Val reads only the leading number. "abc" or an empty box gives 0 and is rejected,
            ' while "12abc" gives 12 and is accepted. When input is rejected the form stays open
            ' with the text unchanged.
            If Val(txtKFactor.Text) <= 0 Or Val(txtRPMFactor.Text) <= 0 Then
                MessageBox.Show("Please enter factors greater than 0.")
                Return
            End If
            ' Both factors are parsed again here and stored for later scaling. For example, "5000"
            ' gives 5000, and the 10000 and 4 defaults leave the values unchanged.
            KF_ff = Val(txtKFactor.Text)
            RF_rpm = Val(txtRPMFactor.Text)
            Me.Close()
        End Sub
    End Class
End Namespace
