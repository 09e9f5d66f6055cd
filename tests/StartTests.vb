Imports System.Drawing.Imaging

Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithItsResourcesTabsAndTextureSlots()
        OnUI(Sub(form)
                 Assert.True(form.Visible)
                 Assert.NotNull(form.Icon)
                 Assert.NotNull(form.cbPlayAnim.Image)
                 Assert.Equal(7, form.TabControl1.TabPages.Count)
                 Assert.Equal(9, form.TexListView.Items.Count)
                 Assert.Same(form.myGLView, GLView)
                 Assert.StartsWith("Makes a model of .obj files", Global.U3Dbinread.My.Resources.ObjImportHelp)
             End Sub)
    End Sub

    ' Paints the 3D view into a bitmap, as the window shows it.
    Public Shared Function Render(ByVal view As GLViewControl) As Bitmap
        ' Raise calls the protected OnPaint with a Graphics over this bitmap, so the view paints
        ' off screen at its own size into exactly this area.
        Dim bmp As New Bitmap(view.Width, view.Height, PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(bmp)
            Raise(view, "OnPaint", New PaintEventArgs(g, New Rectangle(0, 0, view.Width, view.Height)))
        End Using
        Return bmp
    End Function

    ' True when a pixel of that colour lies within two pixels of (x, y).
    Public Shared Function ColourNear(ByVal bmp As Bitmap, ByVal x As Integer, ByVal y As Integer, ByVal colour As Color) As Boolean
        ' A 5 x 5 block is scanned, so (x, y) must be at least two pixels inside the bitmap or
        ' GetPixel throws; colours are matched as ARGB numbers since Color.Red does not Equal an
        ' unnamed pixel colour of the same value.
        For dy As Integer = -2 To 2
            For dx As Integer = -2 To 2
                If bmp.GetPixel(x + dx, y + dy).ToArgb() = colour.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Public Sub ViewDrawsBackgroundAxesAndTexturedModel()
        OnUI(Sub(form)
                 ' An empty model first, so only the background and axes are drawn.
                 form.SetModel(New Model())
                 Dim view As GLViewControl = form.myGLView
                 view.ResetCamera()
                 Dim cx As Integer = view.Width \ 2, cy As Integer = view.Height \ 2
                 Dim bmp As Bitmap = Render(view)
                 Assert.Equal(view.ViewBgColor.ToArgb(), bmp.GetPixel(5, 5).ToArgb())
                 ' After ResetCamera, red (X) shows right of centre and lime (Y) above it but not
                 ' below, so the Y axis is drawn in one direction only.
                 Assert.True(ColourNear(bmp, cx + 40, cy, Color.Red))
                 Assert.True(ColourNear(bmp, cx, cy - 40, Color.Lime))
                 Assert.False(ColourNear(bmp, cx, cy + 40, Color.Lime))

                 ' a square facing the camera, textured with a picture whose top half is red and
                 ' bottom half blue
                 Dim tex As New Bitmap(8, 8)
                 For y As Integer = 0 To 7
                     For x As Integer = 0 To 7
                         tex.SetPixel(x, y, If(y < 4, Color.Red, Color.Blue))
                     Next
                 Next
                 Dim file As String = Path.Combine(TempDir(), "tex.png")
                 tex.Save(file, ImageFormat.Png)
                 view.SetTexture(0, file)
                 ' A 120-unit square in the z = 0 plane; its triangles are replaced next because
                 ' Tri gives them no UVs.
                 Dim m As Model = MakeModel({{New Vector(-60, -60, 0), New Vector(60, -60, 0), New Vector(60, 60, 0), New Vector(-60, 60, 0)}.ToArray()}, Tri(0, 1, 2), Tri(0, 2, 3))
                 m.PolyList(0) = New Triangle With {.Vert1 = 0, .Vert2 = 1, .Vert3 = 2, .UV1 = New UV(0, 0), .UV2 = New UV(1, 0), .UV3 = New UV(1, 1)}
                 m.PolyList(1) = New Triangle With {.Vert1 = 0, .Vert2 = 2, .Vert3 = 3, .UV1 = New UV(0, 0), .UV2 = New UV(1, 1), .UV3 = New UV(0, 1)}
                 form.SetModel(m)
                 bmp = Render(view)
                 ' The slot is reset before the asserts, so a failed assert cannot leave this
                 ' texture on the main window that later tests share.
                 view.ResetTexture(0)
                 ' The upper-right corner carries UV (1, 1) and shows red from the picture's top
                 ' half; the lower left shows blue from its bottom half.
                 Assert.True(ColourNear(bmp, cx + 25, cy - 25, Color.Red))
                 Assert.True(ColourNear(bmp, cx - 25, cy + 25, Color.Blue))
             End Sub)
    End Sub

    <Fact>
    Public Sub ViewFindsThePolygonUnderAPoint()
        OnUI(Sub(form)
                 Dim view As GLViewControl = form.myGLView
                 view.ResetCamera()
                 form.SetModel(MakeModel({{New Vector(-50, -50, 0), New Vector(50, -50, 0), New Vector(50, 50, 0), New Vector(-50, 50, 0)}.ToArray()}, Tri(0, 1, 2), Tri(0, 2, 3)))
                 Dim cx As Integer = view.Width \ 2, cy As Integer = view.Height \ 2
                 ' Results are polygon index plus one, with 0 for none: the point right of and
                 ' below centre is in Tri(0, 1, 2), index 0, and the upper-left one in Tri(0, 2,
                 ' 3).
                 Assert.Equal(1UI, view.GetPolyUnderPoint(New Point(cx + 20, cy + 10)))
                 Assert.Equal(2UI, view.GetPolyUnderPoint(New Point(cx - 20, cy - 10)))
                 Assert.Equal(0UI, view.GetPolyUnderPoint(New Point(2, 2)))

                 ' the top row of the view reads the top row of the picture
                 form.SetModel(MakeModel({New Vector() {New Vector(-500, -500, 0), New Vector(500, -500, 0), New Vector(0, 500, 0)}}, Tri(0, 1, 2)))
                 Assert.Equal(1UI, view.GetPolyUnderPoint(New Point(cx, 0)))
             End Sub)
    End Sub

End Class
