''' <summary>
''' Drives the main form's edit buttons on its UI thread through OnUI. Each test loads a small model
''' with SetModel, clicks one button or fills in one dialog, then checks CurModel's polygon list
''' position by position for selection, texture slot and vertex numbers, along with the form's count
''' label and slot list. Models come from MakeModel, which takes one array of vertex positions per
''' frame, and from Tri, whose fourth argument is the texture slot and whose selected argument marks
''' the triangle as chosen.
''' </summary>
Public Class EditTabTests

    ''' <summary>
    ''' One frame holding the corners of an 8 by 8 square in the z = 0 plane, so vertex numbers 0 to
    ''' 3 in Tri index these points in this order.
    ''' </summary>
    Private Shared ReadOnly Corners As Vector() = {New Vector(0, 0, 0), New Vector(8, 0, 0), New Vector(0, 8, 0), New Vector(8, 8, 0)}

    ''' <summary>
    ''' Reads IsSelected in list order, so each assertion compares one flag per polygon by position.
    ''' </summary>
    Private Shared Function Selection() As Boolean()
        Return CurModel.PolyList.Select(Function(t) t.IsSelected).ToArray()
    End Function

    <Fact>
    Public Sub SelectAllNoneAndInvert()
        OnUI(Sub(form)
                 ' Only the middle triangle starts selected, so inverting must give True, False,
                 ' True before All and None are checked.
                 form.SetModel(MakeModel({Corners}, Tri(0, 1, 2), Tri(1, 3, 2, selected:=True), Tri(0, 1, 3)))
                 Click(form.btnSelectInvert)
                 Assert.Equal({True, False, True}, Selection())
                 Click(form.btnSelectAll)
                 Assert.Equal({True, True, True}, Selection())
                 Click(form.btnSelectNone)
                 Assert.Equal({False, False, False}, Selection())
             End Sub)
    End Sub

    <Fact>
    Public Sub AddAppendsOneSelectedTriangle()
        OnUI(Sub(form)
                 ' The first triangle uses slot 4 and is selected; Add is expected to append a
                 ' third triangle, select only it, and give it vertices 0, 0, 0 and slot 0, and
                 ' the label text is matched exactly, two spaces included.
                 form.SetModel(MakeModel({Corners}, Tri(0, 1, 2, 4, True), Tri(1, 3, 2)))
                 Click(form.btnAdd)
                 Assert.Equal({False, False, True}, Selection())
                 Dim added As Triangle = CurModel.PolyList(2)
                 Assert.Equal({0UI, 0UI, 0UI}, {added.Vert1, added.Vert2, added.Vert3})
                 Assert.Equal(0, added.TextureNum)
                 Assert.Equal("4 vertices,  3 polygons", form.labVertPolyCount.Text)

                 ' with nothing opened the triangle gets a vertex 0 to use, so the view can draw it
                 form.SetModel(New Model())
                 Click(form.btnAdd)
                 Assert.Equal(1, CurModel.VertCount)
                 StartTests.Render(form.myGLView)
             End Sub)
    End Sub

    <Fact>
    Public Sub RemoveKeepsTheUnselectedInOrder()
        OnUI(Sub(form)
                 ' Slots 0 to 3 tag the triangles so the survivors can be told apart: triangles 1
                 ' and 3 are selected, so slots 0 and 2 must remain, in that order.
                 form.SetModel(MakeModel({Corners}, Tri(0, 1, 2, 0), Tri(1, 3, 2, 1, True), Tri(0, 1, 3, 2), Tri(0, 3, 2, 3, True)))
                 Click(form.btnRemovePoly)
                 Assert.Equal(New Byte() {0, 2}, CurModel.PolyList.Select(Function(t) t.TextureNum).ToArray())
             End Sub)
    End Sub

    <Fact>
    Public Sub FlipSwapsTheSecondAndThirdWedgesOfTheSelected()
        OnUI(Sub(form)
                 Dim m As Model = MakeModel({Corners}, Tri(0, 1, 2, selected:=True), Tri(1, 3, 2))
                 ' Wedge 2 is given vertex 1, which it already has, with UV (1, 0); after the flip
                 ' the assertions expect that UV in the third place, so the second argument counts
                 ' wedges from 1.
                 m.SetWedge(0, 2, New Wedge With {.Vert = 1, .UV = New UV(1, 0)})
                 form.SetModel(m)
                 Click(form.btnFlipPoly)
                 Assert.Equal(2UI, CurModel.PolyList(0).Vert2)
                 Assert.Equal(1UI, CurModel.PolyList(0).Vert3)
                 Assert.True(CurModel.PolyList(0).UV3 = New UV(1, 0) And CurModel.PolyList(0).UV2 = New UV(0, 0))
                 ' The unselected triangle keeps its original vertex order.
                 Assert.Equal({1UI, 3UI, 2UI}, {CurModel.PolyList(1).Vert1, CurModel.PolyList(1).Vert2, CurModel.PolyList(1).Vert3})
             End Sub)
    End Sub

    <Fact>
    Public Sub RemapMovesPolygonsToOtherSlotsOnOK()
        OnUI(Sub(form)
                 form.SetModel(MakeModel({Corners}, Tri(0, 1, 2, 0), Tri(1, 3, 2, 1)))
                 ' The handler is registered before the click that opens the dialog; it moves slot
                 ' 0 to 5 and slot 1 to 0.
                 WhenShown(Of RemapTexForm)(Sub(dialog)
                                                dialog.nu0.Value = 5
                                                dialog.nu1.Value = 0
                                                Click(dialog.btnOK)
                                            End Sub)
                 Click(form.btnRemapTextures)
                 Assert.Equal(New Byte() {5, 0}, CurModel.PolyList.Select(Function(t) t.TextureNum).ToArray())
                 ' Slot 5 now counts the one polygon that came from slot 0, and slot 1 counts
                 ' none.
                 Assert.Equal("1", form.TexListView.Items(5).SubItems(1).Text)
                 Assert.Equal("0", form.TexListView.Items(1).SubItems(1).Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub FixSeamsJoinsVerticesInTheSamePlaceInTheShownFrame()
        OnUI(Sub(form)
                 ' vertex 3 lies on vertex 0 in frame 1 only, vertex 2 on vertex 1 in frame 0 only
                 Dim m As Model = MakeModel({
                     New Vector() {New Vector(0, 0, 0), New Vector(8, 0, 0), New Vector(8, 0, 0), New Vector(0, 8, 0)},
                     New Vector() {New Vector(0, 0, 0), New Vector(8, 0, 0), New Vector(0, 8, 0), New Vector(0, 0, 0)}},
                     Tri(3, 2, 1), Tri(2, 3, 0))
                 form.SetModel(m)
                 ' With frame 1 shown, only vertex 3 matches another position, that of vertex 0,
                 ' so Tri(3,2,1) becomes (0,2,1) and Tri(2,3,0) becomes (2,0,0). Vertices 1 and 2
                 ' coincide only in frame 0 and stay apart, and VertCount stays 4 because only
                 ' references change.
                 form.tbarAnimFrame.Value = 1
                 Click(form.btnVertMerge)
                 Assert.Equal({0UI, 2UI, 1UI}, {CurModel.PolyList(0).Vert1, CurModel.PolyList(0).Vert2, CurModel.PolyList(0).Vert3})
                 Assert.Equal({2UI, 0UI, 0UI}, {CurModel.PolyList(1).Vert1, CurModel.PolyList(1).Vert2, CurModel.PolyList(1).Vert3})
                 Assert.Equal(4, CurModel.VertCount)
             End Sub)
    End Sub

    <Fact>
    Public Sub FixSeamsLeavesAVertexNumberPastTheModelsVertices()
        OnUI(Sub(form)
                 ' Vertex 2 shares vertex 0's position in frame 0, so it becomes 0, while 20 is
                 ' past the three vertices and must come through as 20, giving 0, 1, 20.
                 Dim m As Model = MakeModel({New Vector() {New Vector(0, 0, 0), New Vector(8, 0, 0), New Vector(0, 0, 0)}}, Tri(2, 1, 20))
                 form.SetModel(m)
                 form.tbarAnimFrame.Value = 0
                 Click(form.btnVertMerge)
                 Assert.Equal({0UI, 1UI, 20UI}, {CurModel.PolyList(0).Vert1, CurModel.PolyList(0).Vert2, CurModel.PolyList(0).Vert3})
             End Sub)
    End Sub

End Class
