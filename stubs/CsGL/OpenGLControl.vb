' Stand-in for CsGL's OpenGLControl and OpenGLTexture2D: a UserControl drawn by one OSMesa context
' (Debian's libosmesa6) whose pixels are put on the control at each paint.
Imports System
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Namespace Global.CsGL.OpenGL

    Public MustInherit Class OpenGLControl
        Inherits UserControl

        Private Const OSMESA_BGRA As Integer = &H1
        <DllImport(GL.LibGL)> Private Shared Function OSMesaCreateContextExt(ByVal format As Integer, ByVal depthBits As Integer, ByVal stencilBits As Integer, ByVal accumBits As Integer, ByVal sharelist As IntPtr) As IntPtr
        End Function
        <DllImport(GL.LibGL)> Private Shared Function OSMesaMakeCurrent(ByVal ctx As IntPtr, ByVal buffer As IntPtr, ByVal type As UInteger, ByVal width As Integer, ByVal height As Integer) As Byte
        End Function

        Private context As IntPtr
        Private buffer As IntPtr
        Private bufWidth, bufHeight As Integer

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.Opaque, True)
        End Sub

        Protected MustOverride Sub InitGLContext()

        Public MustOverride Sub glDraw()

        ' Makes the context current on a buffer of the control's size; the first call makes the
        ' context and runs InitGLContext.
        Private Sub MakeCurrent()
            Dim w As Integer = Math.Max(1, Width)
            Dim h As Integer = Math.Max(1, Height)
            Dim isNew As Boolean = (context = IntPtr.Zero)
            If isNew Then context = OSMesaCreateContextExt(OSMESA_BGRA, 24, 0, 0, IntPtr.Zero)
            If context = IntPtr.Zero Then Throw New InvalidOperationException("OSMesa context could not be made.")
            If w <> bufWidth OrElse h <> bufHeight Then
                If buffer <> IntPtr.Zero Then Marshal.FreeHGlobal(buffer)
                buffer = Marshal.AllocHGlobal(w * h * 4)
                bufWidth = w : bufHeight = h
            End If
            OSMesaMakeCurrent(context, buffer, GL.GL_UNSIGNED_BYTE, w, h)
            GL.glViewport(0, 0, w, h)
            If isNew Then InitGLContext()
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            MakeCurrent()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            MakeCurrent()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MakeCurrent()
            glDraw()
            GL.glFinish()
            ' GL rows run bottom-up, so the picture is flipped onto the control.
            Using bmp As New Bitmap(bufWidth, bufHeight, bufWidth * 4, PixelFormat.Format32bppRgb, buffer)
                bmp.RotateFlip(RotateFlipType.RotateNoneFlipY)
                e.Graphics.DrawImageUnscaled(bmp, 0, 0)
            End Using
            MyBase.OnPaint(e)
        End Sub
    End Class

    Public Class OpenGLTexture2D
        Implements IDisposable

        Public Enum Tex2DType
            NoMipMap
        End Enum

        Private _id As UInteger

        ' Uploads the bitmap bottom row first, so V grows upwards as in the UV window. NoMipMap
        ' makes level 0 alone, so only a filter without mipmaps finds the texture complete.
        Public Sub New(ByVal image As Bitmap, ByVal type As Tex2DType)
            GL.glGenTextures(1, _id)
            GL.glBindTexture(GL.GL_TEXTURE_2D, _id)
            Using flipped As Bitmap = image.Clone(New Rectangle(0, 0, image.Width, image.Height), PixelFormat.Format32bppArgb)
                flipped.RotateFlip(RotateFlipType.RotateNoneFlipY)
                Dim data As BitmapData = flipped.LockBits(New Rectangle(0, 0, flipped.Width, flipped.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
                GL.glTexImage2D(GL.GL_TEXTURE_2D, 0, CInt(GL.GL_RGBA), data.Width, data.Height, 0, GL.GL_BGRA, GL.GL_UNSIGNED_BYTE, data.Scan0)
                flipped.UnlockBits(data)
            End Using
        End Sub

        Public ReadOnly Property ID() As UInteger
            Get
                Return _id
            End Get
        End Property

        Public Sub Bind()
            GL.glBindTexture(GL.GL_TEXTURE_2D, _id)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If _id <> 0 Then GL.glDeleteTextures(1, _id)
            _id = 0
        End Sub
    End Class

End Namespace
