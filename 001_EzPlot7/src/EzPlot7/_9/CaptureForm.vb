' Copies what a control currently shows on screen into a new bitmap the size of the control.
' CreateBitmap takes the window device context of the control's handle as the source and the
' device context of a Graphics over the new bitmap as the destination. It then copies pixels
' between them with a GDI block transfer. Both contexts are released before the bitmap is handed
' back to the caller.
Imports System
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Namespace EzPlot7._9
Public Class CaptureForm

    ''' <summary>
    ''' Raster operation passed to BitBlt so source pixels are copied straight onto the destination.
    ''' </summary>
    Public Const SRCCOPY As Integer = 13369376

    <DllImport("gdi32", _
    ExactSpelling:=True, _
    CharSet:=CharSet.Ansi, _
    SetLastError:=True)> _
Public Shared Function BitBlt( _
        ByVal hDestDC As Integer, _
        ByVal x As Integer, _
        ByVal y As Integer, _
        ByVal nWidth As Integer, _
        ByVal nHeight As Integer, _
        ByVal hSrcDC As Integer, _
        ByVal xSrc As Integer, _
        ByVal ySrc As Integer, _
        ByVal dwRop As Integer _
    ) As Integer
    End Function

    <DllImport("user32", _
    ExactSpelling:=True, _
    CharSet:=CharSet.Ansi, _
    SetLastError:=True)> _
    Public Shared Function GetWindowDC( _
       ByVal hwnd As Integer _
    ) As Integer
    End Function

    <DllImport("user32", _
    ExactSpelling:=True, _
    CharSet:=CharSet.Ansi, _
    SetLastError:=True)> _
    Public Shared Function ReleaseDC( _
       ByVal hwnd As Integer, _
       ByVal hdc As Integer _
    ) As Integer
    End Function

    Public Shared Function CreateBitmap(ByVal Control As Control) As Bitmap
        Dim hSrcDC As Integer
        Dim hWnd As Integer
        Dim b As Bitmap
        Dim g As Graphics
        Dim hDestDC As IntPtr
        hWnd = Control.Handle.ToInt32
        b = New Bitmap(Control.Width, Control.Height)
        g = Graphics.FromImage(b)
        ' GetWindowDC covers the whole window, borders included, so the copy starts at the
        ' window's outer top-left corner and spans the control's outer Width and Height.
        hSrcDC = GetWindowDC(hWnd)
        hDestDC = g.GetHdc
        BitBlt(hDestDC.ToInt32, 0, 0, Control.Width, Control.Height, hSrcDC, 0, 0, SRCCOPY)
        g.ReleaseHdc(hDestDC)
        ReleaseDC(hWnd, hSrcDC)
        g.Dispose()
        Return b
    End Function

End Class
End Namespace
