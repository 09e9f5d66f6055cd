' Stand-in for CsGL: the GL_* constants and gl* functions the program calls, bound to Mesa's
' off-screen GL (Debian's libosmesa6, libOSMesa.so.8), which exports the gl* entry points itself.
Imports System
Imports System.Runtime.InteropServices

Namespace Global.CsGL.OpenGL

    Public Class GL
        Friend Const LibGL As String = "libOSMesa.so.8"

        Public Const GL_LINES As UInteger = &H1
        Public Const GL_LINE_LOOP As UInteger = &H2
        Public Const GL_TRIANGLES As UInteger = &H4
        Public Const GL_ONE As UInteger = &H1
        Public Const GL_SRC_COLOR As UInteger = &H300
        Public Const GL_DST_COLOR As UInteger = &H306
        Public Const GL_LEQUAL As UInteger = &H203
        Public Const GL_CULL_FACE As UInteger = &HB44
        Public Const GL_LIGHTING As UInteger = &HB50
        Public Const GL_FOG As UInteger = &HB60
        Public Const GL_DEPTH_TEST As UInteger = &HB71
        Public Const GL_DITHER As UInteger = &HBD0
        Public Const GL_BLEND As UInteger = &HBE2
        Public Const GL_PERSPECTIVE_CORRECTION_HINT As UInteger = &HC50
        Public Const GL_TEXTURE_1D As UInteger = &HDE0
        Public Const GL_TEXTURE_2D As UInteger = &HDE1
        Public Const GL_TEXTURE_3D As UInteger = &H806F
        Public Const GL_NICEST As UInteger = &H1102
        Public Const GL_UNSIGNED_BYTE As UInteger = &H1401
        Public Const GL_MODELVIEW As UInteger = &H1700
        Public Const GL_PROJECTION As UInteger = &H1701
        Public Const GL_RGB As UInteger = &H1907
        Public Const GL_RGBA As UInteger = &H1908
        Public Const GL_BGRA As UInteger = &H80E1
        Public Const GL_FLAT As UInteger = &H1D00
        Public Const GL_SMOOTH As UInteger = &H1D01
        Public Const GL_NEAREST As UInteger = &H2600
        Public Const GL_LINEAR As UInteger = &H2601
        Public Const GL_TEXTURE_MAG_FILTER As UInteger = &H2800
        Public Const GL_TEXTURE_MIN_FILTER As UInteger = &H2801
        Public Const GL_DEPTH_BUFFER_BIT As UInteger = &H100
        Public Const GL_COLOR_BUFFER_BIT As UInteger = &H4000

        <DllImport(LibGL)> Public Shared Sub glEnable(ByVal cap As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glDisable(ByVal cap As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glBegin(ByVal mode As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glEnd()
        End Sub
        <DllImport(LibGL)> Public Shared Sub glFlush()
        End Sub
        <DllImport(LibGL)> Public Shared Sub glFinish()
        End Sub
        <DllImport(LibGL)> Public Shared Sub glClear(ByVal mask As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glClearColor(ByVal red As Single, ByVal green As Single, ByVal blue As Single, ByVal alpha As Single)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glClearDepth(ByVal depth As Double)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glColor3d(ByVal red As Double, ByVal green As Double, ByVal blue As Double)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glColor3ub(ByVal red As Byte, ByVal green As Byte, ByVal blue As Byte)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glVertex3f(ByVal x As Single, ByVal y As Single, ByVal z As Single)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glTexCoord2f(ByVal s As Single, ByVal t As Single)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glShadeModel(ByVal mode As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glDepthFunc(ByVal func As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glDepthMask(ByVal flag As Byte)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glBlendFunc(ByVal sfactor As UInteger, ByVal dfactor As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glHint(ByVal target As UInteger, ByVal mode As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glMatrixMode(ByVal mode As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glLoadIdentity()
        End Sub
        <DllImport(LibGL)> Public Shared Sub glRotatef(ByVal angle As Single, ByVal x As Single, ByVal y As Single, ByVal z As Single)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glTranslatef(ByVal x As Single, ByVal y As Single, ByVal z As Single)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glFrustum(ByVal left As Double, ByVal right As Double, ByVal bottom As Double, ByVal top As Double, ByVal zNear As Double, ByVal zFar As Double)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glViewport(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glBindTexture(ByVal target As UInteger, ByVal texture As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glTexParameteri(ByVal target As UInteger, ByVal pname As UInteger, ByVal param As Integer)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glGenTextures(ByVal n As Integer, ByRef textures As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glDeleteTextures(ByVal n As Integer, ByRef textures As UInteger)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glTexImage2D(ByVal target As UInteger, ByVal level As Integer, ByVal internalformat As Integer, ByVal width As Integer, ByVal height As Integer, ByVal border As Integer, ByVal format As UInteger, ByVal type As UInteger, ByVal pixels As IntPtr)
        End Sub
        <DllImport(LibGL)> Public Shared Sub glReadPixels(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal format As UInteger, ByVal type As UInteger, ByVal pixels As Byte())
        End Sub
    End Class

    ' The program calls the same functions through both names.
    Public Class OpenGL
        Inherits GL
    End Class

    Public NotInheritable Class GLU
        ' libGLU would call through libGL's dispatch, which never reaches an OSMesa context, so the
        ' frustum is worked out here.
        Public Shared Sub gluPerspective(ByVal fovy As Double, ByVal aspect As Double, ByVal zNear As Double, ByVal zFar As Double)
            Dim ymax As Double = zNear * Math.Tan(fovy * Math.PI / 360)
            ' Unlike GLU's gluPerspective, which returns without touching the matrix when aspect
            ' is 0 or zNear equals zFar, this still calls glFrustum with left equal to right or
            ' near equal to far, which GL rejects with GL_INVALID_VALUE, leaving the matrix as it
            ' was.
            GL.glFrustum(-ymax * aspect, ymax * aspect, -ymax, ymax, zNear, zFar)
        End Sub
    End Class

End Namespace
