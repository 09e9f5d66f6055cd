' Stand-in for the FreeImage .NET wrapper: loads a picture through Debian's libfreeimage3
' (libfreeimage.so.3) and hands it back as a System.Drawing.Bitmap.
Imports System
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace Global.FreeImageAPI

    Public Enum FREE_IMAGE_FORMAT
        FIF_UNKNOWN = -1
    End Enum

    Public Enum FREE_IMAGE_LOAD_FLAGS
        [DEFAULT] = 0
    End Enum

    Public NotInheritable Class FreeImage
        Private Const Lib3 As String = "libfreeimage.so.3"

        <DllImport(Lib3)> Private Shared Function FreeImage_GetFileType(ByVal filename As String, ByVal size As Integer) As Integer
        End Function
        <DllImport(Lib3)> Private Shared Function FreeImage_GetFIFFromFilename(ByVal filename As String) As Integer
        End Function
        <DllImport(Lib3)> Private Shared Function FreeImage_Load(ByVal fif As Integer, ByVal filename As String, ByVal flags As Integer) As IntPtr
        End Function
        <DllImport(Lib3)> Private Shared Function FreeImage_ConvertTo32Bits(ByVal dib As IntPtr) As IntPtr
        End Function
        <DllImport(Lib3)> Private Shared Sub FreeImage_Unload(ByVal dib As IntPtr)
        End Sub
        <DllImport(Lib3)> Private Shared Function FreeImage_GetWidth(ByVal dib As IntPtr) As Integer
        End Function
        <DllImport(Lib3)> Private Shared Function FreeImage_GetHeight(ByVal dib As IntPtr) As Integer
        End Function
        <DllImport(Lib3)> Private Shared Function FreeImage_GetPitch(ByVal dib As IntPtr) As Integer
        End Function
        <DllImport(Lib3)> Private Shared Function FreeImage_GetBits(ByVal dib As IntPtr) As IntPtr
        End Function

        ' Loads any picture FreeImage reads; throws when it can't.
        Public Shared Function LoadBitmap(ByVal filename As String, ByVal flags As FREE_IMAGE_LOAD_FLAGS, ByVal format As FREE_IMAGE_FORMAT) As Bitmap
            ' The FreeImage wrapper takes format by reference and hands back the format it finds;
            ' here it is taken by value, so the caller's variable keeps FIF_UNKNOWN.
            Dim fif As Integer = format
            If fif = FREE_IMAGE_FORMAT.FIF_UNKNOWN Then fif = FreeImage_GetFileType(filename, 0)
            If fif = FREE_IMAGE_FORMAT.FIF_UNKNOWN Then fif = FreeImage_GetFIFFromFilename(filename)
            If fif = FREE_IMAGE_FORMAT.FIF_UNKNOWN Then Throw New BadImageFormatException("Unknown image format: " & filename)

            Dim dib As IntPtr = FreeImage_Load(fif, filename, flags)
            If dib = IntPtr.Zero Then Throw New BadImageFormatException("Can't load image: " & filename)
            Dim dib32 As IntPtr = FreeImage_ConvertTo32Bits(dib)
            FreeImage_Unload(dib)
            If dib32 = IntPtr.Zero Then Throw New BadImageFormatException("Can't convert image: " & filename)

            Try
                Dim width As Integer = FreeImage_GetWidth(dib32)
                Dim height As Integer = FreeImage_GetHeight(dib32)
                Dim pitch As Integer = FreeImage_GetPitch(dib32)
                Dim bits As IntPtr = FreeImage_GetBits(dib32)
                ' Every picture comes back as 32-bit ARGB here, whereas the wrapper's LoadBitmap
                ' returns a Bitmap whose pixel format follows the source's bit depth.
                Dim bmp As New Bitmap(width, height, PixelFormat.Format32bppArgb)
                Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, width, height), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
                Dim row(width * 4 - 1) As Byte
                ' FreeImage keeps the bottom row first; the bitmap wants the top row first.
                For y As Integer = 0 To height - 1
                    Marshal.Copy(IntPtr.Add(bits, (height - 1 - y) * pitch), row, 0, row.Length)
                    Marshal.Copy(row, 0, IntPtr.Add(data.Scan0, y * data.Stride), row.Length)
                Next
                bmp.UnlockBits(data)
                Return bmp
            Finally
                FreeImage_Unload(dib32)
            End Try
        End Function
    End Class

End Namespace
