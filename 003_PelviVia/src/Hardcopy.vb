Imports System.Runtime.InteropServices

''' <summary>
''' Declares Win32 entry points that pass window handles and device contexts as Integer values.
''' </summary>
Public Class Win32
    ''' <summary>
    ''' BitBlt copies an nWidth by nHeight block from hSrcDC at (xSrc, ySrc) to hDestDC at (x, y),
    ''' combining pixels by the dwRop raster operation.
    ''' </summary>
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
    ''' <summary>
    ''' The DC from GetWindowDC covers the whole window, including its non-client area, and must be
    ''' returned with ReleaseDC.
    ''' </summary>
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
        Dim bitmap As New Bitmap(Control.Width, Control.Height)
        Control.DrawToBitmap(bitmap, New Rectangle(0, 0, Control.Width, Control.Height))
        ' Mono's DrawToBitmap paints only the control itself, so its visible children are drawn over
        ' it, back to front.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            ' WinForms keeps the topmost child at index 0, so counting down paints it last and
            ' leaves it on top.
            For i As Integer = Control.Controls.Count - 1 To 0 Step -1
                Dim child As Control = Control.Controls(i)
                ' Hidden children are skipped, and so are zero-sized ones, since a Bitmap cannot
                ' have a zero width or height.
                If child.Visible AndAlso child.Width > 0 AndAlso child.Height > 0 Then
                    ' The recursion also draws grandchildren; each part bitmap and Graphics is
                    ' disposed after use, while the returned bitmap stays open.
                    Using part As Bitmap = CreateBitmap(child), graph As Graphics = Graphics.FromImage(bitmap)
                        graph.DrawImage(part, child.Left, child.Top, child.Width, child.Height)
                    End Using
                End If
            Next
        End If

        Return bitmap

    End Function
End Class
