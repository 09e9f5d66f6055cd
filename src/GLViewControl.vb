Imports CsGL.OpenGL
Imports CsGL.OpenGL.OpenGL
Imports System.Windows.Forms
Imports U3Dbinread.UnModel

Partial Public Class GLViewControl : Inherits OpenGLControl

    ' ----- camera and object information ----

    ' model
    Public ModelToDraw As UnModel.Model
    Public TexturesToDraw(NumTexSlots) As OpenGLTexture2D
    Public BitmapsToDraw(NumTexSlots) As Bitmap ' the bitmap representations of the textures
    Public FrameToDraw As UInt32
    Public SubFrameToDraw As Single = 0

    ' camera position
    Public CameraRotationH As Single = 0
    Public CameraRotationV As Single = 0
    Public CameraPosition As UnModel.Vector

    ' ----- view, mouse and keyboard settings -----

    Private _ViewTwoSided As Boolean = False
    ' two sided polys
    Public Property ViewTwoSided() As Boolean
        Get
            Return _ViewTwoSided
        End Get
        Set(ByVal value As Boolean)
            ' glDraw re-enables culling from _ViewTwoSided after each group, so this setting
            ' persists across frames.
            _ViewTwoSided = value
            If Not value Then
                OpenGL.glEnable(GL_CULL_FACE)
            Else
                OpenGL.glDisable(GL_CULL_FACE)
            End If
        End Set
    End Property

    ' wireframe
    Public ViewLines As Boolean = False

    ' stencil, transparent textures, etc
    Public ViewEffects As Boolean = True

    ' textures
    Public ViewTextures As Boolean = True

    ' object and world axes
    Public ViewAxes As Boolean = True

    ' background
    Public ViewBgColor As Color = Color.FromArgb(64, 64, 64)

    ' object selection
    Public SelectMode As Boolean = False


    Public Sub New()
        ResetCamera()
    End Sub

    ' turns the camera back to look down the Z axis from far enough out that the +-128 axes
    ' are all in view
    Public Sub ResetCamera()
        CameraRotationH = 0
        CameraRotationV = 0
        CameraPosition = New Vector(0, 0, 256)
    End Sub


#Region "Texture"

    ' sets a texture to a slot, loading a bitmap from file;
    ' it will automatically load it into the TexturesToDraw and BitmapsToDraw lists;
    Public Sub SetTexture(ByVal slot As Byte, ByVal file As String)

        ' if I don't do this, it throws System.MissingMethodException (??)
        Dim img As Bitmap = LoadBitmap(file)
        ' LoadBitmap has already said why a picture can't be read; the slot keeps what it had.
        If img Is Nothing Then Exit Sub

        ' next, assign the new texture, releasing the bitmap it replaces
        If Not BitmapsToDraw(slot) Is Nothing Then BitmapsToDraw(slot).Dispose()
        BitmapsToDraw(slot) = img
        ' release the current texture
        If Not TexturesToDraw(slot) Is Nothing Then
            TexturesToDraw(slot).Dispose()
        End If
        ' load the new texture into this slot
        TexturesToDraw(slot) = New OpenGLTexture2D(img, OpenGLTexture2D.Tex2DType.NoMipMap)
        ' Binding first makes the following glTexParameteri calls apply to this texture.
        TexturesToDraw(slot).Bind()
        ' bind the texture and set its filtering attributes, without enabling texturing
        OpenGL.glTexParameteri(GL_TEXTURE_2D, GL_TEXTURE_MIN_FILTER, GL_LINEAR) 'bilinear filtering
        OpenGL.glTexParameteri(GL_TEXTURE_2D, GL_TEXTURE_MAG_FILTER, GL_LINEAR)

        ' disable textures
        OpenGL.glBindTexture(GL_TEXTURE_2D, 0)
    End Sub

    ' removes the texture from current slot
    Public Sub ResetTexture(ByVal slot As Byte)
        ' An empty slot has nothing to release.
        If TexturesToDraw(slot) Is Nothing Then Exit Sub
        TexturesToDraw(slot).Dispose()
        TexturesToDraw(slot) = Nothing
        BitmapsToDraw(slot).Dispose()
        BitmapsToDraw(slot) = Nothing
    End Sub

    ' binds a texture for OpenGL
    Public Sub BindTexture(ByVal number As UInt32)
        ' An out-of-range or empty slot unbinds instead, so those polygons draw untextured.
        If Not TexturesToDraw Is Nothing AndAlso number < TexturesToDraw.GetLength(0) AndAlso Not TexturesToDraw(number) Is Nothing Then
            TexturesToDraw(number).Bind()
            OpenGL.glBindTexture(GL_TEXTURE_2D, TexturesToDraw(number).ID)
        Else
            UnbindTexture()
        End If
    End Sub

    ' unbinds the currently bound texture
    Public Sub UnbindTexture()
        OpenGL.glBindTexture(GL_TEXTURE_2D, 0)
    End Sub

#End Region

#Region "Drawing"

    ' draws a line from 3D point (x1,y1,z1) to point (x2,y2,z2), with a specified color
    Private Sub DrawLine3D(ByVal x1#, ByVal y1#, ByVal z1#, ByVal x2#, ByVal y2#, ByVal z2#, ByVal col As Color)
        OpenGL.glBegin(GL_LINES)
            ' Byte channels are scaled to 0..1, e.g. 128 becomes about 0.502.
            OpenGL.glColor3d(col.R / 255, col.G / 255, col.B / 255)
            OpenGL.glVertex3f(CSng(x1), CSng(y1), CSng(z1))
            OpenGL.glVertex3f(CSng(x2), CSng(y2), CSng(z2))
        OpenGL.glEnd()
    End Sub

    ' initialises GL context AND textures
    Protected Overrides Sub InitGLContext()
        OpenGL.glEnable(GL_TEXTURE_2D)
        ' Culling starts on, matching the default ViewTwoSided of False.
        OpenGL.glEnable(GL_CULL_FACE)
        OpenGL.glShadeModel(GL_SMOOTH) 'blends colors nicely, and smoothes out lighting
        OpenGL.glClearColor(0, 0, 0, 0.5F)
        OpenGL.glClearDepth(1)
        OpenGL.glEnable(GL_DEPTH_TEST)
        OpenGL.glDepthFunc(GL_LEQUAL)
        OpenGL.glHint(GL_PERSPECTIVE_CORRECTION_HINT, GL_NICEST)
    End Sub

    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
        MyBase.OnSizeChanged(e)

        Dim sz As Size = Me.Size

        OpenGL.glMatrixMode(GL_PROJECTION)
        OpenGL.glLoadIdentity()
        ' 60 degree vertical field of view, clipping between 0.01 and 1000 units; the 128-unit
        ' axes stay within range.
        GLU.gluPerspective(60, sz.Width / sz.Height, 0.01, 1000)
        OpenGL.glMatrixMode(GL_MODELVIEW)
        OpenGL.glLoadIdentity()
    End Sub


    ' the actual drawing procedure
    Public Overrides Sub glDraw()
        ' re-enable textures
        OpenGL.glEnable(GL_TEXTURE_2D)
        OpenGL.glClearColor(ViewBgColor.R / 255, ViewBgColor.G / 255, ViewBgColor.B / 255, 1.0F)
        OpenGL.glClear(GL_COLOR_BUFFER_BIT Or GL_DEPTH_BUFFER_BIT)

        ' With no model, only the background is cleared.
        If ModelToDraw Is Nothing Then Exit Sub

        OpenGL.glMatrixMode(GL_MODELVIEW)
        OpenGL.glLoadIdentity()

        ' handle the camera rotation
        OpenGL.glRotatef(CameraRotationV, 1, 0, 0) ' this counters the yaw
        ' GL applies these to vertices in reverse order: translate by the negated camera position,
        ' then rotate about Y by CameraRotationH, then about X by CameraRotationV.
        OpenGL.glRotatef(CameraRotationH, 0, 1, 0) ' this counters the pitch
        ' translate the camera position
        OpenGL.glTranslatef(-CameraPosition.X, -CameraPosition.Y, -CameraPosition.Z)

        ' draw coordinate axes (RGB = XYZ)
        If ViewAxes Then
            DrawLine3D(0, 0, 0, 128, 0, 0, Color.Red)       ' X-axis, R
            DrawLine3D(0, 0, 0, 0, 128, 0, Color.Lime)   ' Y-axis, G
            DrawLine3D(0, 0, 0, 0, 0, 128, Color.Blue)      ' Z-axis, B
            DrawLine3D(-128, 0, 0, 0, 0, 0, Color.Gray)
            DrawLine3D(0, -128, 0, 0, 0, 0, Color.Gray)
            DrawLine3D(0, 0, -128, 0, 0, 0, Color.Gray)
        End If

        ' draw normal object, with proper UV mapping!
        Dim col_r, col_g, col_b As Single
        Dim curVert As Vector, curTri As Triangle
        Dim i As Integer


        ' Consecutive triangles with the same TextureNum and PolyType share one glBegin/glEnd
        ' group and one state setup. ViewLines gives every triangle its own group, since a single
        ' GL_LINE_LOOP would join all vertices.
        For i = 0 To ModelToDraw.PolyList.Count - 1

            curTri = ModelToDraw.PolyList.Item(i)

            ' begin a new polygon group if we encounter a different texture or different poly type
            If ViewLines OrElse i = 0 OrElse curTri.TextureNum <> ModelToDraw.PolyList.Item(i - 1).TextureNum OrElse curTri.PolyType <> ModelToDraw.PolyList.Item(i - 1).PolyType Then

                If ViewTextures Then
                    BindTexture(curTri.TextureNum)
                End If

                ' Culling is switched off only for this group and is restored at the group end.
                If UnModel.Model.IsPolyTwoSided(curTri.PolyType) Then OpenGL.glDisable(GL_CULL_FACE)

                If ViewEffects Then
                    ' The low three bits of PolyType pick the blend: Translucent adds source to
                    ' destination, and Modulated gives source times destination twice. Depth
                    ' writes are off so these faces do not hide what is drawn after them.
                    If (curTri.PolyType And &H7) = PolyFlags.Translucent Then
                        OpenGL.glEnable(GL_BLEND)
                        OpenGL.glDepthMask(0)
                        OpenGL.glBlendFunc(GL_ONE, GL_ONE)
                    End If
                    If (curTri.PolyType And &H7) = PolyFlags.Modulated Then
                        OpenGL.glEnable(GL_BLEND)
                        OpenGL.glDepthMask(0)
                        OpenGL.glBlendFunc(GL_DST_COLOR, GL_SRC_COLOR)
                    End If
                    ' Texture parameters belong to the bound texture object, so this filter stays
                    ' on that texture until another group changes it.
                    If (curTri.PolyType And PolyFlags.NoSmooth) <> 0 Then
                        OpenGL.glTexParameteri(GL_TEXTURE_2D, GL_TEXTURE_MAG_FILTER, GL_NEAREST)
                    Else
                        OpenGL.glTexParameteri(GL_TEXTURE_2D, GL_TEXTURE_MAG_FILTER, GL_LINEAR)
                    End If
                End If

                If ViewLines Then
                    OpenGL.glBegin(GL_LINE_LOOP)
                Else
                    OpenGL.glBegin(GL_TRIANGLES)
                End If

            End If

            If Not curTri.IsSelected Then
                ' Selected polygons are drawn green; under the default modulate texture mode this
                ' tints the texture.
                col_b = 1 : col_g = 1 : col_r = 1
            Else
                col_b = 0 : col_g = 1 : col_r = 0
            End If

            curVert = ModelToDraw.GetVert(FrameToDraw, curTri.Vert1, SubFrameToDraw)
            OpenGL.glColor3d(col_r, col_g, col_b)
            OpenGL.glTexCoord2f(curTri.UV1.U, curTri.UV1.V)
            OpenGL.glVertex3f(curVert.X, curVert.Y, curVert.Z)

            curVert = ModelToDraw.GetVert(FrameToDraw, curTri.Vert2, SubFrameToDraw)
            OpenGL.glColor3d(col_r, col_g, col_b)
            OpenGL.glTexCoord2f(curTri.UV2.U, curTri.UV2.V)
            OpenGL.glVertex3f(curVert.X, curVert.Y, curVert.Z)

            curVert = ModelToDraw.GetVert(FrameToDraw, curTri.Vert3, SubFrameToDraw)
            OpenGL.glColor3d(col_r, col_g, col_b)
            OpenGL.glTexCoord2f(curTri.UV3.U, curTri.UV3.V)
            OpenGL.glVertex3f(curVert.X, curVert.Y, curVert.Z)

            ' did we change textures or materials?
            ' it's better to check for this condition at the END
            ' of the polygon, and explicitly clear the related flags in the end
            If ViewLines OrElse i = ModelToDraw.PolyList.Count - 1 OrElse curTri.TextureNum <> ModelToDraw.PolyList.Item(i + 1).TextureNum OrElse curTri.PolyType <> ModelToDraw.PolyList.Item(i + 1).PolyType Then ' we have a new texture now
                ' This closing test mirrors the opening test at the group start, but looks at the
                ' next polygon instead of the previous one. Both must change together or glBegin
                ' and glEnd become unbalanced.
                OpenGL.glEnd()
                UnbindTexture()
                OpenGL.glDisable(GL_BLEND)
                OpenGL.glDepthMask(1)
                If Not _ViewTwoSided Then OpenGL.glEnable(GL_CULL_FACE)
            End If

        Next
        OpenGL.glFlush()
    End Sub

    ' draws the model in a color buffer where each polygon has a unique color
    Public Sub SelectDraw()
        ' Everything that alters fragment colour is turned off so the read-back pixel equals the
        ' ID colour exactly.
        OpenGL.glDisable(GL_BLEND)
        OpenGL.glDisable(GL_DITHER)
        OpenGL.glDisable(GL_FOG)
        OpenGL.glDisable(GL_LIGHTING)
        OpenGL.glDisable(GL_TEXTURE_1D)
        OpenGL.glDisable(GL_TEXTURE_2D)
        OpenGL.glDisable(GL_TEXTURE_3D)
        OpenGL.glShadeModel(GL_FLAT)
        OpenGL.glClearColor(0, 0, 0, 1)
        OpenGL.glClear(GL_COLOR_BUFFER_BIT Or GL_DEPTH_BUFFER_BIT)

        If ModelToDraw Is Nothing Then Exit Sub

        OpenGL.glMatrixMode(GL_MODELVIEW)
        OpenGL.glLoadIdentity()

        ' handle the camera rotation
        OpenGL.glRotatef(CameraRotationV, 1, 0, 0) ' this counters the yaw
        OpenGL.glRotatef(CameraRotationH, 0, 1, 0) ' this counters the pitch
        ' translate the camera position
        OpenGL.glTranslatef(-CameraPosition.X, -CameraPosition.Y, -CameraPosition.Z)

        ' draw normal object
        Dim curVert As Vector, curTri As Triangle
        Dim i As Integer
        For i = 0 To ModelToDraw.PolyList.Count - 1
            curTri = ModelToDraw.PolyList.Item(i)
            If UnModel.Model.IsPolyTwoSided(curTri.PolyType) Then OpenGL.glDisable(GL_CULL_FACE)
            OpenGL.glBegin(GL_TRIANGLES)
            ' The ID is the index plus one, so the black clear colour, 0, means no polygon.
            ' Example: index 299 gives 300 = &H12C, drawn as R 44, G 1, B 0. Only 24 bits are
            ' kept, so IDs repeat past 16777215 polygons.
            SetUniqueColor(CUInt(i + 1))

            curVert = ModelToDraw.GetVert(FrameToDraw, curTri.Vert1, SubFrameToDraw)
            OpenGL.glVertex3f(curVert.X, curVert.Y, curVert.Z)

            curVert = ModelToDraw.GetVert(FrameToDraw, curTri.Vert2, SubFrameToDraw)
            OpenGL.glVertex3f(curVert.X, curVert.Y, curVert.Z)

            curVert = ModelToDraw.GetVert(FrameToDraw, curTri.Vert3, SubFrameToDraw)
            OpenGL.glVertex3f(curVert.X, curVert.Y, curVert.Z)

            OpenGL.glEnd()
            If Not _ViewTwoSided Then OpenGL.glEnable(GL_CULL_FACE)
        Next
        OpenGL.glFlush()
    End Sub

    ' this function generates a unique color for an object based upon its number, given at function call
    Public Sub SetUniqueColor(ByVal num As UInt32)
        OpenGL.glColor3ub(CByte(num And &HFFUL), CByte((num >> 8) And &HFFUL), CByte((num >> 16) And &HFFUL))
    End Sub

    ' gets the polygon under a specific point
    Public Function GetPolyUnderPoint(ByVal pos As Point) As UInt32
        ' apparently, it helps to read an array of 4 bytes than to read an UInt32
        Dim pixel(3) As Byte

        ' the tricky part is to have the OpenGL rendering context visible
        ' it may be an idea to make the rendering control always visible, but bring it to the back
        SelectDraw()

        ' Window Y grows downward and GL rows grow upward, so Y is flipped: window row 0 is GL row
        ' Height - 1. The result is the polygon index plus one, or 0 for background.
        GL.glReadPixels(pos.X, Me.Height - 1 - pos.Y, 1, 1, OpenGL.GL_RGB, OpenGL.GL_UNSIGNED_BYTE, pixel)

        ' low-to-high byte order conversion to an uint32 value
        Return Convert.ToUInt32(pixel(0)) Or (Convert.ToUInt32(pixel(1)) << 8) Or (Convert.ToUInt32(pixel(2)) << 16)

    End Function


#End Region

End Class
