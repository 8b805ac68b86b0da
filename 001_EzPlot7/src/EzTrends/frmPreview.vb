' Shows an image in a preview form sized like the main window, and prints it landscape on one page
' with a timestamped footer when the first toolbar button is pressed. PrintPage reads the picture
' box image, so the image must be set before printing starts. Any toolbar click closes the form,
' and closing gives the main form's active MDI child a sizable border again.
Namespace EzTrends
Public Class frmPreview

    Private isCanceled As Boolean

    Private Sub frmPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' A manual start position is needed so that the Top and Left values of zero place the form
        ' at the top left of the screen.
        Me.StartPosition = FormStartPosition.Manual
        Me.Size = MainForm.Size
        Me.Top = 0
        Me.Left = 0
        Me.Text = "Print Preview"
        Me.lblPrint.Text = "Copyright (c) 1999 - 2011 by Example Avionics."
        Me.lblPrint.ForeColor = Color.Red
        Me.picPreview.SizeMode = PictureBoxSizeMode.CenterImage
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are matched by position. Index 0 prints, while index 1 does nothing and falls
        ' through to the close below.
        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            Case 0
                Call printImage()
            Case 1
        End Select
        Me.Close()
    End Sub

    Private Sub frmPreview_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MainForm.ActiveMdiChild.FormBorderStyle = FormBorderStyle.Sizable
    End Sub

    Private Sub printImage()
        Dim prtDoc As New System.Drawing.Printing.PrintDocument

        AddHandler prtDoc.PrintPage, AddressOf pd_PrintPage

        prtDoc.DocumentName = "PrintScreen"
        ' With no printer installed the page settings throw; the user is told and the preview closes.
        Try
        With prtDoc.DefaultPageSettings
            .Landscape = True
            ' Each margin loses a third of itself, using integer division. For example, 100
            ' becomes 100 - 33 = 67.
            .Margins.Left -= (.Margins.Left \ 3)
            .Margins.Top -= (.Margins.Top \ 3)
            .Margins.Right -= (.Margins.Right \ 3)
            .Margins.Bottom -= (.Margins.Bottom \ 3)
        End With
        prtDoc.Print()
        Catch ex As System.Drawing.Printing.InvalidPrinterException
            MessageBox.Show(ex.Message, "EzTrends")
        End Try

    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim bitMap As New Drawing.Bitmap(picPreview.Image)
        Dim myFont As System.Drawing.Font
        Dim rect As New Drawing.RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, 0, 0)

        ' An image narrower than the margins prints at its own pixel size. A wider one is fitted
        ' to the margin width with its aspect ratio kept, so 1600x900 into 1000 gives 1000x562.5.
        If bitMap.Width < e.MarginBounds.Width Then
            rect.Width = bitMap.Width
            rect.Height = bitMap.Height
        Else
            rect.Width = e.MarginBounds.Width
            rect.Height = rect.Width * (bitMap.Height / bitMap.Width)
        End If

        ' The whole image into rect (Mono's printer page scales a pixel source rectangle by 100/72).
        e.Graphics.DrawImage(bitMap, rect)
        myFont = New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Regular)
        ' The footer starts at the image's left edge, one font line below its bottom. The
        ' timestamp is joined directly to the text with no separator.
        e.Graphics.DrawString(Now.ToString & _
                              "Copyright (c) 1999 - 2011 by Example Avionics, All Rights Reserved.", _
                              myFont, _
                              Brushes.Black, _
                              rect.Left, _
                              rect.Top + rect.Height + myFont.GetHeight(e.Graphics))
        myFont.Dispose()
        bitMap.Dispose()
    End Sub

End Class
End Namespace
