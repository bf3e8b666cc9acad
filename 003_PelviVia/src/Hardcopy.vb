Imports System.Runtime.InteropServices

Public Class Win32
    <DllImport("gdi32", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Public Shared Function BitBlt(ByVal hDestDC As Integer, _
    ByVal x As Integer, _
    ByVal y As Integer, _
    ByVal nWidth As Integer, _
    ByVal nHeight As Integer, _
    ByVal hSrcDC As Integer, _
    ByVal xSrc As Integer, _
    ByVal ySrc As Integer, _
    ByVal dwRop As Integer) As Integer
    End Function
    <DllImport("user32", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Public Shared Function GetWindowDC(ByVal hwnd As Integer) As Integer
    End Function
    <DllImport("user32", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Public Shared Function ReleaseDC(ByVal hwnd As Integer, _
    ByVal hdc As Integer) As Integer
    End Function
    Public Const SRCCOPY As Integer = &HCC0020
End Class

Public Class Hardcopy
    ''' <summary>
    ''' Returns a new bitmap the caller owns, sized to the control's outer Width and Height.
    ''' </summary>
    Public Shared Function CreateBitmap(ByVal Control As Control) As Bitmap
        Dim hDCSrc As Integer
        Dim hDestDC As Integer

        Dim lhwnd As Integer
        Dim bitmap As Bitmap
        Dim graph As Graphics
        Dim hDC As IntPtr

        lhwnd = Control.Handle.ToInt32
        bitmap = New Bitmap(Control.Width, Control.Height)
        graph = Graphics.FromImage(bitmap)
        ' The window DC covers the whole window, non-client area included, so the copy starts at
        ' its top-left corner.
        hDCSrc = Win32.GetWindowDC(lhwnd)
        ' While its HDC is held the Graphics cannot be used, so ReleaseHdc must come before any
        ' other use of graph.
        hDC = graph.GetHdc()
        hDestDC = hDC.ToInt32
        Win32.BitBlt(hDestDC, 0, 0, Control.Width, Control.Height, hDCSrc, 0, 0, Win32.SRCCOPY)
        graph.ReleaseHdc(hDC)
        ' Each GetWindowDC needs a matching ReleaseDC on the same window handle.
        Win32.ReleaseDC(lhwnd, hDCSrc)

        Return bitmap

    End Function
End Class
