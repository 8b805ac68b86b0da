' Shows a preview image in a form sized like MainForm and placed at the top-left corner. Toolbar
' button 0 prints the image and then closes the form; any other button just closes it. Printing
' sets up a landscape PrintDocument with trimmed margins. Its PrintPage handler draws the image
' and a timestamped notice under it. Closing the form sets the border of MainForm's active MDI
' child back to sizable.
Imports System.Drawing.Printing

Namespace EzPlot7._9
Public Class frmPreview
    Inherits System.Windows.Forms.Form

    Dim isCanceled As Boolean

#Region " frmPreview "
    Private Sub frmPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Manual start position lets the Top and Left values below take effect.
        StartPosition = FormStartPosition.Manual
        Size = MainForm.Size
        Top = 0
        Left = 0
        Text = "Print Preview"
        lblPrint.Text = "Copyright (c) 1999 - 2010 by Contoso Avionics."
        lblPrint.ForeColor = Color.Red
        picPreview.SizeMode = PictureBoxSizeMode.CenterImage
    End Sub
#End Region

#Region " Toolbar1_ButtonClick "
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' The clicked button's position in the toolbar picks the action, and every button then
        ' reaches Close.
        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            Case 0 ' print
                printImage()
            Case 1 'Cancel
                'nothing
        End Select
        Me.Close()
    End Sub
#End Region

#Region " Form Close Event "
    Private Sub frmPreview_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MainForm.ActiveMdiChild.FormBorderStyle = FormBorderStyle.Sizable
    End Sub
#End Region

#Region " Image Print "
    Private Sub printImage()
        ' Print the image.
        Dim pd As New PrintDocument
        AddHandler pd.PrintPage, AddressOf pd_PrintPage
        pd.DocumentName = "PrintScreen"
        With pd.DefaultPageSettings
            .Landscape = True
            ' Integer division cuts each margin by a third, so a margin of 100 becomes 100 - 33 =
            ' 67.
            .Margins.Left -= .Margins.Left \ 3
            .Margins.Top -= .Margins.Top \ 3
            .Margins.Right -= .Margins.Right \ 3
            .Margins.Bottom -= .Margins.Bottom \ 3
        End With
        ' The handler never sets HasMorePages, so exactly one page is printed.
        pd.Print()
    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim bm As New Bitmap(picPreview.Image)
        Dim rect As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, 0, 0)
        ' Example: with a 1000-wide margin area, a 1500x1000 image becomes 1000 wide and 1000 *
        ' (1000/1500) ≈ 666.7 high.
        If bm.Width < e.MarginBounds.Width Then
            ' If the image is small enough, don't change the size.
            rect.Width = bm.Width
            rect.Height = bm.Height
        Else
            ' Stretch the image to fill the available width.
            rect.Width = e.MarginBounds.Width
            rect.Height = rect.Width * (bm.Height / bm.Width)
        End If
        e.Graphics.DrawImage(bm, rect, bm.GetBounds(GraphicsUnit.Pixel), GraphicsUnit.Pixel)
        Dim font As New Font("Arial", 10, FontStyle.Regular)
        ' The text is placed one font height below the bottom edge of the drawn image.
        e.Graphics.DrawString(Now.ToString() + "Copyright (c) 1999 - 2010 by Contoso Avionics, All Rights Reserved.", font, Brushes.Black, rect.Left, rect.Top + rect.Height + font.GetHeight(e.Graphics))
        font.Dispose()
        bm.Dispose()
    End Sub
#End Region

End Class
End Namespace
