Imports System.Reflection
Public Class FilesTabTests

    ''' <summary>
    ''' Two frames of the same four corners, the second raised 4 along Z, with triangles on slots 3,
    ''' 3 and 0, so slot 3 counts 2 polygons and slot 0 counts 1.
    ''' </summary>
    Private Shared Function TwoFrameModel() As Model
        Return MakeModel({
            New Vector() {New Vector(0, 0, 0), New Vector(8, 0, 0), New Vector(0, 8, 0), New Vector(8, 8, 0)},
            New Vector() {New Vector(0, 0, 4), New Vector(8, 0, 4), New Vector(0, 8, 4), New Vector(8, 8, 4)}},
            Tri(0, 1, 2, 3), Tri(1, 3, 2, 3), Tri(0, 2, 3, 0))
    End Function

    <Fact>
    Public Sub OpenLoadsBothFilesAndShowsTheCounts()
        OnUI(Sub(form)
                 Dim dir As String = TempDir()
                 ' Save takes the data file first and the animation file second, matching the
                 ' order of the two text boxes.
                 TwoFrameModel().Save(Path.Combine(dir, "box_d.3d"), Path.Combine(dir, "box_a.3d"))
                 form.tbDataFile.Text = Path.Combine(dir, "box_d.3d")
                 form.tbAnimFile.Text = Path.Combine(dir, "box_a.3d")
                 Click(form.btnOpenU3D)

                 Assert.Equal(3, CurModel.PolyList.Count)
                 ' Assert.Same checks that the view draws the very object the form holds.
                 Assert.Same(CurModel, GLView.ModelToDraw)
                 Assert.Equal("4 vertices,  3 polygons", form.labVertPolyCount.Text)
                 Assert.Equal("2", form.labFrameCount.Text)
                 ' Two frames are shown as a count of 2 on the label, while the trackbar runs from
                 ' frame 0 to frame 1.
                 Assert.Equal(1, form.tbarAnimFrame.Maximum)
                 Assert.Equal("2", form.TexListView.Items(3).SubItems(1).Text)
                 Assert.Equal("1", form.TexListView.Items(0).SubItems(1).Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub OpenKeepsTheCurrentModelWhenAFileCantBeRead()
        OnUI(Sub(form)
                 Dim current As Model = TwoFrameModel()
                 form.SetModel(current)
                 Dim dir As String = TempDir()
                 ' Three bytes that the loader can't read as a data file, with an animation file
                 ' that doesn't exist; the open must report an error and leave both CurModel and
                 ' the drawn model as they were.
                 IO.File.WriteAllBytes(Path.Combine(dir, "bad_d.3d"), {1, 0, 3})
                 form.tbDataFile.Text = Path.Combine(dir, "bad_d.3d")
                 form.tbAnimFile.Text = Path.Combine(dir, "none_a.3d")
                 Assert.Equal("Error", TitleOfBoxShownBy(Sub() Click(form.btnOpenU3D)))
                 Assert.Same(current, CurModel)
                 Assert.Same(current, GLView.ModelToDraw)
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesWhatOpenReadsBack()
        OnUI(Sub(form)
                 Dim dir As String = TempDir()
                 form.SetModel(TwoFrameModel())
                 form.tbDataFile.Text = Path.Combine(dir, "out_d.3d")
                 form.tbAnimFile.Text = Path.Combine(dir, "out_a.3d")
                 Click(form.btnSaveU3D)

                 Dim saved As New Model(form.tbDataFile.Text, form.tbAnimFile.Text)
                 Assert.Equal(3, saved.PolyList.Count)
                 ' GetVert takes the frame first: frame 1, vertex 3 is (8, 8, 4), so the second
                 ' frame survives the round trip.
                 Assert.True(saved.GetVert(1, 3) = New Vector(8, 8, 4))
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveIntoAMissingFolderSaysSoAndKeepsTheModel()
        OnUI(Sub(form)
                 Dim current As Model = TwoFrameModel()
                 form.SetModel(current)
                 Dim dir As String = TempDir()
                 form.tbDataFile.Text = Path.Combine(dir, "x_d.3d")
                 ' Only the animation path points into a missing folder; the test expects an Error
                 ' box and an untouched current model.
                 form.tbAnimFile.Text = Path.Combine(dir, "nodir", "x_a.3d")
                 Assert.Equal("Error", TitleOfBoxShownBy(Sub() Click(form.btnSaveU3D)))
                 Assert.Same(current, CurModel)
                 Assert.Equal(3, CurModel.PolyList.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveCurrentFrameWritesThePositionsOfTheShownFrame()
        OnUI(Sub(form)
                 form.SetModel(TwoFrameModel())
                 form.tbarAnimFrame.Value = 1
                 Dim file As String = Path.Combine(TempDir(), "frame.obj")
                 ' The third argument is left out and the frame comes from FrameToDraw, which
                 ' follows the trackbar at 1, so every vertex line must carry z = 4, and whole
                 ' numbers are written without decimals.
                 SaveOBJ(CurModel, file, , GLView.FrameToDraw)
                 Dim lines As String() = IO.File.ReadAllLines(file)
                 Assert.Equal({"v 0 0 4", "v 8 0 4", "v 0 8 4", "v 8 8 4"}, lines.Where(Function(l) l.StartsWith("v ")).ToArray())
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveAllFramesWritesOneFileAFrameInFrameOrder()
        OnUI(Sub(form)
                 ' Eleven frames, with frame f putting its three vertices at distance f along X, Y
                 ' and Z, so frame 10 holds "v 10 0 0".
                 Dim frames As Vector()() = Enumerable.Range(0, 11).Select(Function(f) New Vector() {New Vector(f, 0, 0), New Vector(0, f, 0), New Vector(0, 0, f)}).ToArray()
                 Dim dir As String = TempDir()
                 MakeModel(frames, Tri(0, 1, 2)).Save(Path.Combine(dir, "walk_d.3d"), Path.Combine(dir, "walk_a.3d"))
                 form.tbDataFile.Text = Path.Combine(dir, "walk_d.3d")
                 form.tbAnimFile.Text = Path.Combine(dir, "walk_a.3d")
                 Click(form.btnOpenU3D)

                 Dim outDir As String = TempDir()
                 form.SaveOBJFrames(outDir)
                 ' The names carry a two-digit frame number, from _00 to _10 for these eleven
                 ' frames, so an ordinal sort puts the files in frame order.
                 Dim files As String() = Directory.GetFiles(outDir).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
                 Assert.Equal(11, files.Length)
                 Assert.Equal("walk_d_00.obj", files(0))
                 Assert.Equal("walk_d_10.obj", files(10))
                 Assert.Contains("v 10 0 0", IO.File.ReadAllLines(Path.Combine(outDir, files(10))))
             End Sub)
    End Sub

    Private Shared Function WriteObj() As String
        Dim file As String = Path.Combine(TempDir(), "quad.obj")
        ' A single four-corner face with UVs in group G_Tex2; its fourth vertex sits at z = 1, so
        ' the quad isn't flat.
        IO.File.WriteAllText(file, "v 0 0 0" & vbLf & "v 2 0 0" & vbLf & "v 2 2 0" & vbLf & "v 0 2 1" & vbLf &
                                   "vt 0 0" & vbLf & "vt 1 0" & vbLf & "vt 1 1" & vbLf & "vt 0 1" & vbLf &
                                   "g G_Tex2" & vbLf & "f 1/1 2/2 3/3 4/4" & vbLf)
        Return file
    End Function

    <Fact>
    Public Sub ImportMakesTheOBJTheCurrentModel()
        OnUI(Sub(form)
                 Dim obj As String = WriteObj()
                 WhenShown(Of ObjImportForm)(Sub(dialog)
                                                 dialog.AddFile(obj)
                                                 dialog.RefreshInfo()
                                                 ' With groups read in g syntax, the group name
                                                 ' G_Tex2 puts the imported polygons on slot 2.
                                                 dialog.rbGroupsGSyntax.Checked = True
                                                 Click(dialog.btnOK)
                                             End Sub)
                 Click(form.btnImportOBJ)

                 ' The four-corner face comes in as two triangles over the same four vertices.
                 Assert.Equal(2, CurModel.PolyList.Count)
                 Assert.Equal(4, CurModel.VertCount)
                 Assert.Equal(2, CurModel.PolyList(1).TextureNum)
                 Assert.Same(CurModel, GLView.ModelToDraw)
             End Sub)
    End Sub

    <Fact>
    Public Sub ImportFormCopesWithNoFramesAndAShortFrame()
        OnUI(Sub(form)
                 Dim dialog As New ObjImportForm()
                 ' with nothing added, the fit buttons keep the scale and OK says there is nothing
                 Click(dialog.btnScaleToFit)
                 Click(dialog.btnMoveScaleToFit)
                 ' Nothing has been added, so both fit buttons must leave the overall scale at 1.
                 Assert.Equal(1D, dialog.nuScaleOverall.Value)
                 Assert.Equal("Error", TitleOfBoxShownBy(Sub() Click(dialog.btnOK)))
                 ' After the error, the dialog must not have closed with OK.
                 Assert.NotEqual(DialogResult.OK, dialog.DialogResult)

                 ' a second frame one vertex short: past the warning, its missing vertex stays at 0
                 Dim shortFrame As String = Path.Combine(TempDir(), "short.obj")
                 ' Three vertices against the four in WriteObj, so adding it as the second frame
                 ' is expected to show a Warning box.
                 IO.File.WriteAllText(shortFrame, "v 0 0 0" & vbLf & "v 4 0 0" & vbLf & "v 4 4 0" & vbLf)
                 dialog.AddFile(WriteObj())
                 Assert.Equal("Warning", TitleOfBoxShownBy(Sub() dialog.AddFile(shortFrame)))
                 dialog.RefreshInfo()
                 Click(dialog.btnOK)
                 ' The built model sits in a non-public instance field named Model, read through
                 ' reflection, so renaming that field breaks this test.
                 Dim made As Model = CType(GetType(ObjImportForm).GetField("Model", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog), Model)
                 ' Frame 1, vertex 1 is the second line of short.obj, (4, 0, 0); vertex 3 has no
                 ' line there and stays at the origin.
                 Assert.True(made.GetVert(1, 1) = New Vector(4, 0, 0))
                 Assert.True(made.GetVert(1, 3) = New Vector(0, 0, 0))

                 ' removing every frame brings back the counts and bounds of none
                 dialog.RemoveFile(1)
                 dialog.RemoveFile(0)
                 Assert.Equal("0", dialog.lbVerts.Text)
                 Assert.Equal("0", dialog.lbXMin.Text)
                 Click(dialog.btnMoveScaleToFit)
                 ' With no vertices left, move and scale to fit sets the X move to 0.
                 Assert.Equal(0D, dialog.nuMoveX.Value)
             End Sub)
    End Sub

    <Fact>
    Public Sub BatchConvertWritesDataAnimationAndScriptFiles()
        OnUI(Sub(form)
                 Dim obj As String = WriteObj()
                 Dim outDir As String = TempDir()
                 ' a triangle flat along Z
                 Dim flat As String = Path.Combine(TempDir(), "flat.obj")
                 ' Every vertex has z = 0, so the mesh has no depth along Z.
                 IO.File.WriteAllText(flat, "v 0 0 0" & vbLf & "v 2 0 0" & vbLf & "v 2 2 0" & vbLf & "f 1 2 3" & vbLf)
                 WhenShown(Of BatchConvertObjForm)(Sub(dialog)
                                                       dialog.lbModels.Items.Add(obj)
                                                       dialog.lbModels.Items.Add(flat)
                                                       dialog.tbOutput.Text = outDir
                                                       Click(dialog.OK_Button)
                                                   End Sub)
                 Click(form.btnBatchConvertObj)

                 ' The output files take their names from the OBJ's base name: quad_d.3d,
                 ' quad_a.3d and quad.uc.
                 Dim converted As New Model(Path.Combine(outDir, "quad_d.3d"), Path.Combine(outDir, "quad_a.3d"))
                 Assert.Equal(2, converted.PolyList.Count)
                 Assert.Equal(4, converted.VertCount)
                 Assert.Contains("MESH IMPORT MESH=""quad""", IO.File.ReadAllText(Path.Combine(outDir, "quad.uc")))
                 Dim flatModel As New Model(Path.Combine(outDir, "flat_d.3d"), Path.Combine(outDir, "flat_a.3d"))
                 ' The converted flat triangle's vertex 2, read at (2, 2, 0) in flat.obj, is
                 ' expected at (127, 127, 0).
                 Assert.True(flatModel.GetVert(0, 2) = New Vector(127, 127, 0))
                 Assert.Contains(" Y=0.1 Z=", IO.File.ReadAllText(Path.Combine(outDir, "flat.uc")))
             End Sub)
    End Sub

    ' A 2 x 2 picture as an uncompressed .tga, its rows stored bottom first: blue, red above
    ' green, white.
    Private Shared Function WriteTga() As String
        Dim file As String = Path.Combine(TempDir(), "tex.tga")
        Dim header As Byte() = {0, 0, 2, 0, 0, 0, 0, 0, 0, 0, 0, 0, 2, 0, 2, 0, 24, 0}
        Dim pixels As Byte() = {0, 255, 0, 255, 255, 255, 255, 0, 0, 0, 0, 255}
        IO.File.WriteAllBytes(file, header.Concat(pixels).ToArray())
        Return file
    End Function

    <Fact>
    Public Sub TextureSlotsLoadAPictureAndCountPolygons()
        OnUI(Sub(form)
                 Dim tga As String = WriteTga()
                 Dim bmp As Bitmap = LoadBitmap(tga)
                 ' GetPixel counts y from the top row, so blue and red at y = 0 show the
                 ' bottom-first rows were turned the right way up.
                 Assert.Equal(Color.Blue.ToArgb(), bmp.GetPixel(0, 0).ToArgb())
                 Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(1, 0).ToArgb())
                 ' Color.Lime is pure green (0, 255, 0); Color.Green would be (0, 128, 0).
                 Assert.Equal(Color.Lime.ToArgb(), bmp.GetPixel(0, 1).ToArgb())
                 Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(1, 1).ToArgb())

                 form.SetModel(TwoFrameModel())
                 ' Slot 3 is selected here because No texture, clicked below, works on the
                 ' selected slot.
                 form.TexListView.Items(3).Selected = True
                 form.LoadTexture(3, tga)
                 Assert.Equal(Color.Red.ToArgb(), GLView.BitmapsToDraw(3).GetPixel(1, 0).ToArgb())
                 Assert.Equal("tex.tga", form.TexListView.Items(3).SubItems(2).Text)
                 ' The count stays 2 because two triangles of TwoFrameModel use slot 3.
                 Assert.Equal("2", form.TexListView.Items(3).SubItems(1).Text)

                 Click(form.btnNoTexture)
                 ' Clearing the slot removes its bitmap from the view and blanks the file name
                 ' column.
                 Assert.Null(GLView.BitmapsToDraw(3))
                 Assert.Equal("", form.TexListView.Items(3).SubItems(2).Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub ContextMenuSelectsThePolygonsOfTheSlot()
        OnUI(Sub(form)
                 Dim m As Model = TwoFrameModel()
                 ' Triangle 2, on slot 0, starts selected; after the menu only the two triangles
                 ' on slot 3 are expected selected, so the earlier selection is dropped.
                 m.SetSelection(2, True)
                 form.SetModel(m)
                 form.TexListView.Items(3).Selected = True
                 Click(form.SelectPolysWithThisTextureToolStripMenuItem)
                 Assert.Equal({True, True, False}, CurModel.PolyList.Select(Function(t) t.IsSelected).ToArray())
             End Sub)
    End Sub

End Class
