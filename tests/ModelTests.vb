Imports System.Drawing.Imaging
Imports System.Reflection

''' <summary>
''' Each test makes its files and bitmaps in a fresh temporary folder, so no test reads what another
''' one wrote.
''' </summary>
Public Class ModelTests

    <Fact>
    Public Sub SavedModelLoadsBackTheSame()
        ' Coordinates are multiples of 1/8 and include both -128 and 127.875, and they are
        ' compared exactly after reloading, so any rounding of a saved coordinate fails the test.
        Dim frames As Vector()() = {
            New Vector() {New Vector(0, 0, 0), New Vector(10.5, -20.25, 127.875), New Vector(-127.875, 127.75, -3.125), New Vector(1, 2, 3)},
            New Vector() {New Vector(5, 5, 5), New Vector(-10.5, 20.25, -127.875), New Vector(127.875, -128, 3.125), New Vector(3, 2, 1)}}
        ' Every UV component is a whole number over 255 (0.2 is 51/255, 0.8 is 204/255) and is
        ' compared with = after reloading; the third triangle keeps its UVs and colour at their
        ' defaults, so empty fields are checked too.
        Dim m As Model = MakeModel(frames,
            New Triangle With {.Vert1 = 0, .Vert2 = 1, .Vert3 = 2, .UV1 = New UV(0, 1), .UV2 = New UV(51 / 255.0F, 204 / 255.0F), .UV3 = New UV(1, 0), .PolyType = &H92, .PolyColor = 3, .TextureNum = 4},
            New Triangle With {.Vert1 = 3, .Vert2 = 2, .Vert3 = 1, .UV1 = New UV(0.2, 0.4), .UV2 = New UV(0.6, 0.8), .UV3 = New UV(1, 1), .TextureNum = 8},
            New Triangle With {.Vert1 = 1, .Vert2 = 3, .Vert3 = 0, .PolyType = 1})
        Dim dir As String = TempDir()
        ' Save takes the data path first and the animation path second, the same order the loading
        ' constructor takes.
        m.Save(Path.Combine(dir, "m_d.3d"), Path.Combine(dir, "m_a.3d"))

        Dim loaded As New Model(Path.Combine(dir, "m_d.3d"), Path.Combine(dir, "m_a.3d"))
        Assert.Equal(2, loaded.FrameCount)
        Assert.Equal(4, loaded.VertCount)
        For f As UInteger = 0 To 1
            For v As UInteger = 0 To 3
                ' Vectors are compared with their own = operator, and the message names the frame
                ' and vertex that differ.
                Assert.True(m.GetVert(f, v) = loaded.GetVert(f, v), "frame " & f & " vertex " & v)
            Next
        Next
        Assert.Equal(3, loaded.PolyList.Count)
        For i As Integer = 0 To 2
            Dim a As Triangle = m.PolyList(i), b As Triangle = loaded.PolyList(i)
            Assert.Equal({a.Vert1, a.Vert2, a.Vert3}, {b.Vert1, b.Vert2, b.Vert3})
            Assert.True(a.UV1 = b.UV1 And a.UV2 = b.UV2 And a.UV3 = b.UV3, "UVs of polygon " & i)
            Assert.Equal({a.PolyType, a.PolyColor, a.TextureNum}, {b.PolyType, b.PolyColor, b.TextureNum})
        Next
    End Sub

    <Fact>
    Public Sub LoadSkipsFrameBytesPastTheVerticesAndReadsOnlyPolygonsWithoutAnimFile()
        Dim dir As String = TempDir()
        ' One frame of three vertices gives the polygon file; the animation file the loader is
        ' given is the hand-written one below instead.
        Dim m As Model = MakeModel({New Vector() {New Vector(1, 1, 1), New Vector(2, 2, 2), New Vector(3, 3, 3)}}, Tri(0, 1, 2))
        m.Save(Path.Combine(dir, "m_d.3d"), Path.Combine(dir, "m_a.3d"))
        ' two frames of three vertices, each frame padded to 16 bytes
        Using w As New BinaryWriterExt(File.Create(Path.Combine(dir, "pad_a.3d")))
            ' 2 is the frame count and 16 the size of each frame, per the comment above; the
            ' Integer -1 written after each frame's vertices is four bytes of padding the reader
            ' must step over.
            w.Write(CUShort(2))
            w.Write(CUShort(16))
            For f As Integer = 1 To 2
                For v As Integer = 1 To 3
                    w.WriteXYZ(New Vector(f, v, -v))
                Next
                w.Write(-1)
            Next
        End Using

        Dim padded As New Model(Path.Combine(dir, "m_d.3d"), Path.Combine(dir, "pad_a.3d"))
        ' Frame index 1 is the second frame written (f = 2) and vertex index 2 the third (v = 3),
        ' so the expected value is (f, v, -v) = (2, 3, -3), which is reached only if frame 1's
        ' padding is skipped.
        Assert.True(padded.GetVert(1, 2) = New Vector(2, 3, -3))

        ' An empty animation path still reads the polygons but leaves the model with no frames.
        Dim uvOnly As New Model(Path.Combine(dir, "m_d.3d"), "")
        Assert.Equal(1, uvOnly.PolyList.Count)
        Assert.Equal(0, uvOnly.FrameCount)
    End Sub

    ' A 4 x 4 picture whose every pixel has a colour of its own.
    Private Shared Function Gradient() As Bitmap
        ' Red is x * 60 and green y * 60, so the sixteen pixels all differ, e.g. (3, 2) is (180,
        ' 120, 7); alpha 255 also sets them apart from the zero alpha of a new bitmap.
        Dim bmp As New Bitmap(4, 4, PixelFormat.Format32bppArgb)
        For y As Integer = 0 To 3
            For x As Integer = 0 To 3
                bmp.SetPixel(x, y, Color.FromArgb(255, x * 60, y * 60, 7))
            Next
        Next
        Return bmp
    End Function

    <Fact>
    Public Sub ConvertTextureCopiesATriangleBetweenBitmaps()
        Dim src As Bitmap = Gradient()
        Dim dst As New Bitmap(4, 4, PixelFormat.Format32bppArgb)
        ' DrawTriangle is private, so it is reached by reflection; its arguments are source
        ' pixels, destination pixels, three source UVs and then three destination UVs, as the
        ' cases below show.
        Dim draw As MethodInfo = GetType(ConvertTextureForm).GetMethod("DrawTriangle", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim srcPixels As New FastPixel(src), dstPixels As New FastPixel(dst)
        ' Both bitmaps are locked before drawing, and both are unlocked, the destination with
        ' True, before GetPixel reads them.
        srcPixels.Lock()
        dstPixels.Lock()
        ' the same lower-left triangle on both sides, its UVs on the edges
        draw.Invoke(New ConvertTextureForm(), {srcPixels, dstPixels, New UV(0, 0), New UV(1, 0), New UV(0, 1), New UV(0, 0), New UV(1, 0), New UV(0, 1)})
        srcPixels.Unlock(False)
        dstPixels.Unlock(True)

        ' UV (0, 0) lands on pixel (0, 3), (1, 0) on (3, 3) and (0, 1) on (0, 0), so V counts up
        ' from the bottom row; these points lie on or under the diagonal from (0, 0) to (3, 3).
        For Each p As Point In {New Point(0, 0), New Point(0, 3), New Point(2, 3), New Point(3, 3), New Point(1, 2)}
            Assert.Equal(src.GetPixel(p.X, p.Y), dst.GetPixel(p.X, p.Y))
        Next
        ' Pixel (3, 0) lies above that diagonal, so it keeps a new bitmap's zero alpha.
        Assert.Equal(0, dst.GetPixel(3, 0).A)

        ' a source corner at U 1, V 0 asks for the pixel just past both edges: the corner one
        dstPixels.Lock()
        srcPixels.Lock()
        draw.Invoke(New ConvertTextureForm(), {srcPixels, dstPixels, New UV(1, 0), New UV(1, 0), New UV(1, 0), New UV(0, 0), New UV(1, 0), New UV(0, 1)})
        srcPixels.Unlock(False)
        dstPixels.Unlock(True)
        ' All three source corners are (1, 0), so every pixel drawn, (1, 2) among them, takes the
        ' colour of source pixel (3, 3).
        Assert.Equal(src.GetPixel(3, 3), dst.GetPixel(1, 2))

        ' a destination triangle whose corners lie on one line draws nothing
        Dim before As Color = dst.GetPixel(1, 3)
        dstPixels.Lock()
        srcPixels.Lock()
        ' The destination corners (0, 0), (0.5, 0.5) and (1, 1) lie on one line, so the triangle
        ' has no area.
        draw.Invoke(New ConvertTextureForm(), {srcPixels, dstPixels, New UV(0, 0), New UV(1, 0), New UV(0, 1), New UV(0, 0), New UV(0.5, 0.5), New UV(1, 1)})
        srcPixels.Unlock(False)
        dstPixels.Unlock(True)
        Assert.Equal(before, dst.GetPixel(1, 3))
    End Sub

    ' Data file 1 has a triangle on slot 0 over the lower-left half of the texture, and one on
    ' slot 1 over the lower-right half; data file 2 puts both on the lower-left half.
    <Fact>
    Public Sub ConvertTextureDrawsOnlyThePairsOfItsSlot()
        OnUI(Sub(form)
                 Dim dir As String = TempDir()
                 Dim lowerLeft As New Triangle With {.UV1 = New UV(0, 0), .UV2 = New UV(1, 0), .UV3 = New UV(0, 1)}
                 ' lowerRight reads UV (1, 0) where lowerLeft has (0, 0), so if this slot 1 pair
                 ' were drawn onto file 2's lowerLeft, pixel (0, 3) would get source pixel (3,
                 ' 3)'s colour instead of its own.
                 Dim lowerRight As New Triangle With {.UV1 = New UV(1, 0), .UV2 = New UV(0, 0), .UV3 = New UV(1, 1), .TextureNum = 1}
                 Dim frames As Vector()() = {New Vector() {New Vector(0, 0, 0)}}
                 MakeModel(frames, lowerLeft, lowerRight).Save(Path.Combine(dir, "one_d.3d"), Path.Combine(dir, "one_a.3d"))
                 MakeModel(frames, lowerLeft, lowerLeft).Save(Path.Combine(dir, "two_d.3d"), Path.Combine(dir, "two_a.3d"))
                 Dim src As Bitmap = Gradient()
                 src.Save(Path.Combine(dir, "tex.png"), ImageFormat.Png)

                 Dim window As New ConvertTextureForm()
                 window.tbDatafile1.Text = Path.Combine(dir, "one_d.3d")
                 window.tbDatafile2.Text = Path.Combine(dir, "two_d.3d")
                 window.tbTexture.Text = Path.Combine(dir, "tex.png")
                 window.nuWidth.Value = 4
                 window.nuHeight.Value = 4
                 ' ChooseFile is set up before the click because the save dialog shows inside the
                 ' click handler, and its timer answers the dialog from that dialog's message loop
                 ' on the same thread.
                 ChooseFile(window.SaveTexDlg, Path.Combine(dir, "out.bmp"))
                 Click(window.btnOK)
                 Using result As New Bitmap(Path.Combine(dir, "out.bmp"))
                     ' Each point is in the lower-left half, which only the slot 0 pair covers
                     ' with the source's own pixels.
                     For Each p As Point In {New Point(0, 3), New Point(1, 2), New Point(0, 0)}
                         Assert.Equal(src.GetPixel(p.X, p.Y).ToArgb(), result.GetPixel(p.X, p.Y).ToArgb())
                     Next
                 End Using

                 ' a texture that isn't a picture: the error box, and nothing written
                 IO.File.WriteAllText(Path.Combine(dir, "x.pcx"), "not a picture")
                 window.tbTexture.Text = Path.Combine(dir, "x.pcx")
                 Dim title As String = Nothing
                 ' andThen starts a watcher for the next window once the save dialog is answered;
                 ' it keeps the box's title and closes the box so the click can return.
                 ChooseFile(window.SaveTexDlg, Path.Combine(dir, "none.bmp"), Sub() WhenShown(Of Form)(Sub(box)
                                                                                                 title = box.Text
                                                                                                 box.Close()
                                                                                             End Sub))
                 Click(window.btnOK)
                 Assert.Equal("Error", title)
                 Assert.False(IO.File.Exists(Path.Combine(dir, "none.bmp")))
             End Sub)
    End Sub

    <Fact>
    Public Sub UVWindowRenderWritesEveryTriangleOfItsSlot()
        OnUI(Sub(form)
                 Dim m As Model = MakeModel({New Vector() {New Vector(0, 0, 0)}},
                     New Triangle With {.UV1 = New UV(0.1, 0.1), .UV2 = New UV(0.9, 0.1), .UV3 = New UV(0.1, 0.9)},
                     New Triangle With {.UV1 = New UV(0.5, 0.5), .UV2 = New UV(0.9, 0.5), .UV3 = New UV(0.9, 0.9), .TextureNum = 1})
                 form.SetModel(m)
                 Dim window As New TexUVPreviewForm()
                 Dim file As String = Path.Combine(TempDir(), "uvs.png")
                 ' Both watchers are set up before the click, since the save dialog and the render
                 ' dialog both open inside it.
                 ChooseFile(window.SaveUVsDlg, file)
                 WhenShown(Of RenderUVForm)(Sub(dialog)
                                                ' At 100 x 100, each pixel covers 0.01 of U or V.
                                                dialog.nuResX.Value = 100
                                                dialog.nuResY.Value = 100
                                                Click(dialog.btnOK)
                                            End Sub)
                 Click(window.btnRender)
                 Using bmp As New Bitmap(file)
                     ' nothing is selected; the edge from (0.1, 0.1) to (0.9, 0.1) lies on row 90
                     Assert.True(StartTests.ColourNear(bmp, 50, 90, Color.Black))
                     ' (80, 40) is U 0.8, V 0.6, off slot 0's triangle, so no colour was written
                     ' there.
                     Assert.Equal(0, bmp.GetPixel(80, 40).A)
                     ' slot 1's triangle is not drawn
                     Assert.Equal(0, bmp.GetPixel(90, 30).A)
                 End Using
             End Sub)
    End Sub

End Class
