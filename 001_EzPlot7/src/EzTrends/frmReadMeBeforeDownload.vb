' Offers the read-me PDF and closes on either button, opening the PDF first on Yes. On load, the
' form closes itself when the stored preference says not to show it. The checkbox writes that
' preference back and saves it.
Namespace EzTrends
Public Class frmReadMeBeforeDownload
    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        Try
            ' Any failure to launch the PDF is ignored, so the form still closes.
            ChildProcess.Start(ApplicationDir + "ReadMeBeforeDownload.pdf", "", Nothing)
        Catch ex As Exception
        End Try

        Me.Close()
       
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        Me.Close()
    End Sub


    Private Sub frmReadMeBeforeDownload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim notShow As Boolean = EZP.Prefs.notShowReadMe
        ' The designed client height: Mono takes a caption's height off it (ControlBox is set before the border).
        Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, 133)

        ' The form is hidden first, so it is not seen while it closes during load.
        If notShow = True Then
            Me.ShowInTaskbar = False
            Me.Opacity = 0

            Me.Close()
        End If
    End Sub

    Private Sub chkNotShowReadMe_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNotShowReadMe.CheckStateChanged
        ' Each toggle is saved at once.
        EZP.Prefs.notShowReadMe = chkNotShowReadMe.Checked
        EZP.Save()
    End Sub

End Class
End Namespace
