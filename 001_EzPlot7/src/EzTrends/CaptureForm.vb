Namespace EzTrends
Public Class CaptureForm

    Declare Function BitBlt Lib "gdi32" Alias "BitBlt" (ByVal hDestDC As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As Integer, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer

    Declare Function GetWindowDC Lib "user32" Alias "GetWindowDC" (ByVal hwnd As Integer) As Integer

    Declare Function ReleaseDC Lib "user32" Alias "ReleaseDC" (ByVal hwnd As Integer, ByVal hdc As Integer) As Integer

    Public Const SRCCOPY As Integer = 13369376

    ''' <summary>
    ''' Copies pixels from the screen, so parts of the control covered by other windows come out
    ''' showing whatever covers them.
    ''' </summary>
    Public Shared Function CreateBitmap(ByVal Control As Control) As Bitmap
        Dim l_hwnd As Integer, l_bmp As Bitmap, l_grfx As Graphics, l_hdc As IntPtr, l_srcDC As Integer

        l_hwnd = Control.Handle.ToInt32

        l_bmp = New Bitmap(Control.Width, Control.Height)

        l_grfx = Graphics.FromImage(l_bmp)

        ' The screen area from the control's outer corner includes borders, matching Width and
        ' Height, which are the control's outer size (no user32/gdi32 calls, so it runs on Mono too).
        l_grfx.CopyFromScreen(If(Control.Parent Is Nothing, Control.Location, Control.Parent.PointToScreen(Control.Location)), Point.Empty, Control.Size)
        l_grfx.Dispose()

        Return l_bmp
    End Function

End Class
End Namespace
