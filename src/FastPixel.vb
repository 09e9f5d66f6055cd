Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

' Quick pixel access to a bitmap: Lock copies its pixels out, GetPixel and SetPixel work on the
' copy, and Unlock writes the copy back.
Public Class FastPixel
    Private ReadOnly bmp As Bitmap
    Private data As BitmapData
    Private pixels() As Integer

    Public Sub New(ByVal bitmap As Bitmap)
        bmp = bitmap
    End Sub

    Public ReadOnly Property Width() As Integer
        Get
            Return bmp.Width
        End Get
    End Property

    Public ReadOnly Property Height() As Integer
        Get
            Return bmp.Height
        End Get
    End Property

    Public Sub Lock()
        data = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
        ReDim pixels(bmp.Width * bmp.Height - 1)
        Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
    End Sub

    ' A read just past an edge, as a UV of 0 or 1 asks for, gives the nearest edge pixel.
    Public Function GetPixel(ByVal x As Integer, ByVal y As Integer) As Color
        x = Math.Max(0, Math.Min(bmp.Width - 1, x))
        y = Math.Max(0, Math.Min(bmp.Height - 1, y))
        Return Color.FromArgb(pixels(y * bmp.Width + x))
    End Function

    Public Sub SetPixel(ByVal x As Integer, ByVal y As Integer, ByVal col As Color)
        pixels(y * bmp.Width + x) = col.ToArgb()
    End Sub

    Public Sub Unlock(ByVal write As Boolean)
        If write Then Marshal.Copy(pixels, 0, data.Scan0, pixels.Length)
        bmp.UnlockBits(data)
    End Sub
End Class
