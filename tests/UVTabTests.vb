''' <summary>
''' Drives the UV tab's buttons on the shared main window and checks how they change the UVs of the
''' selected polygon. Prepare loads a model whose polygon 0 is selected and polygon 1 is not, with
''' the camera reset first. AssertUVs then reads polygon 0 from CurModel to within 0.0001 and
''' requires polygon 1 to still hold Untouched, so each check also shows that unselected polygons
''' are left alone. Tools read their amounts from numeric boxes set before the click, and several
''' tests set those boxes back afterwards because later tests reuse the same window.
''' </summary>
Public Class UVTabTests

    ''' <summary>
    ''' A UV that none of these tools should give polygon 1.
    ''' </summary>
    Private Shared ReadOnly Untouched As New UV(0.3, 0.7)

    ' Polygon 0, selected, has UVs (0, 0), (1, 0), (0, 1); polygon 1 is not selected.
    Private Shared Sub Prepare(ByVal form As Form1, Optional ByVal uv1 As UV = Nothing)
        ' With uv1 left out, polygon 0's first UV reads (0, 0), as the expected values show.
        Dim m As Model = MakeModel({New Vector() {New Vector(0, 0, 0), New Vector(8, 0, 0), New Vector(0, 16, 4), New Vector(0, 0, 9)}},
            New Triangle With {.Vert1 = 0, .Vert2 = 1, .Vert3 = 2, .UV1 = uv1, .UV2 = New UV(1, 0), .UV3 = New UV(0, 1), .IsSelected = True},
            New Triangle With {.Vert1 = 1, .Vert2 = 2, .Vert3 = 3, .UV1 = Untouched, .UV2 = Untouched, .UV3 = Untouched})
        ' Align and Gouraud work from the view, so the camera is reset on the shared window before
        ' the model is set.
        form.myGLView.ResetCamera()
        form.SetModel(m)
    End Sub

    Private Shared Sub AssertUVs(ByVal ParamArray expected As Single())
        Dim tri As Triangle = CurModel.PolyList(0)
        ' Expected values run U1, V1, U2, V2, U3, V3.
        Assert.Equal(expected, {tri.UV1.U, tri.UV1.V, tri.UV2.U, tri.UV2.V, tri.UV3.U, tri.UV3.V}, New SingleComparer())
        Dim other As Triangle = CurModel.PolyList(1)
        Assert.True(other.UV1 = Untouched And other.UV2 = Untouched And other.UV3 = Untouched, "an unselected polygon's UVs changed")
    End Sub

    Private Class SingleComparer
        Implements IEqualityComparer(Of Single)
        Public Overloads Function Equals(ByVal x As Single, ByVal y As Single) As Boolean Implements IEqualityComparer(Of Single).Equals
            Return Math.Abs(x - y) < 0.0001
        End Function
        ''' <summary>
        ''' Every hash is 0, so values that are equal within the tolerance never get different
        ''' hashes.
        ''' </summary>
        Public Overloads Function GetHashCode(ByVal obj As Single) As Integer Implements IEqualityComparer(Of Single).GetHashCode
            Return 0
        End Function
    End Class

    <Fact>
    Public Sub ToolsSaySoAndChangeNothingWithNothingSelected()
        OnUI(Sub(form)
                 Prepare(form)
                 CurModel.SetSelection(0, False)
                 For Each tool As Button In {form.btnPanUp, form.btnScale, form.btnAlignX, form.btnGouraudToUV}
                     ' Each tool must show a message box; TitleOfBoxShownBy closes the box and
                     ' gives Nothing only when none opened.
                     Assert.True(TitleOfBoxShownBy(Sub() Click(tool)) IsNot Nothing, tool.Name & " said nothing")
                 Next
                 AssertUVs(0, 0, 1, 0, 0, 1)
             End Sub)
    End Sub

    <Fact>
    Public Sub AlignMapsTheShownPositionsAlongEachAxis()
        OnUI(Sub(form)
                 ' positions (0, 0, 0), (8, 0, 0), (0, 16, 4)
                 Prepare(form)
                 Click(form.btnAlignZ)
                 ' Dropping Z leaves (8, 0) and (0, 16); both axes are divided by the larger
                 ' extent, 16, so vertex 1 gets U 0.5.
                 AssertUVs(0, 0, 0.5, 0, 0, 1)
                 Click(form.btnAlignX)
                 ' Dropping X leaves (Y, Z) = (16, 4) for vertex 2, which becomes (1, 0.25).
                 AssertUVs(0, 0, 0, 0, 1, 0.25)
                 Click(form.btnAlignY)
                 ' Dropping Y leaves extents 8 and 4, so vertex 1 gets U 1 and vertex 2 gets V 4 /
                 ' 8 = 0.5.
                 AssertUVs(0, 0, 1, 0, 0, 0.5)
             End Sub)
    End Sub

    <Fact>
    Public Sub PanMovesByTheAmountOver255()
        OnUI(Sub(form)
                 Prepare(form)
                 form.nuPanAmount.Value = 51
                 Click(form.btnPanRight)
                 Click(form.btnPanUp)
                 Click(form.btnPanUp)
                 ' 51 / 255 is 0.2: right once adds 0.2 to U and up twice adds 0.4 to V.
                 AssertUVs(0.2, 0.4, 1.2, 0.4, 0.2, 1.4)
                 Click(form.btnPanLeft)
                 Click(form.btnPanDown)
                 AssertUVs(0, 0.2, 1, 0.2, 0, 1.2)
             End Sub)
    End Sub

    <Fact>
    Public Sub ScaleAboutTheCentre()
        OnUI(Sub(form)
                 Prepare(form)
                 form.nuScaleAmount.Value = 2
                 Click(form.btnScale)
                 form.nuScaleAmount.Value = 1
                 ' The centre is (0.5, 0.5), the middle of the UV bounds, so a factor of 2 takes 0
                 ' to 0.5 - 2 * 0.5 = -0.5 and 1 to 1.5.
                 AssertUVs(-0.5, -0.5, 1.5, -0.5, -0.5, 1.5)
             End Sub)
    End Sub

    <Fact>
    Public Sub StretchScalesUAndVApart()
        OnUI(Sub(form)
                 Prepare(form)
                 form.nuStretchU.Value = 2
                 form.nuStretchV.Value = 0.5D
                 Click(form.btnStretch)
                 form.nuStretchU.Value = 1
                 form.nuStretchV.Value = 1
                 ' U scales by 2 about 0.5 (0 becomes -0.5) and V by 0.5 about 0.5 (0 becomes
                 ' 0.25, 1 becomes 0.75).
                 AssertUVs(-0.5, 0.25, 1.5, 0.25, -0.5, 0.75)
             End Sub)
    End Sub

    <Fact>
    Public Sub RotatePlusTurnsCounterClockwiseAndMinusBack()
        OnUI(Sub(form)
                 Prepare(form)
                 form.nuRotate.Value = 90
                 Click(form.btnRotatePlus)
                 ' A turn of 90 about (0.5, 0.5) with V pointing up takes (0, 0) to (1, 0), (1, 0)
                 ' to (1, 1) and (0, 1) to (0, 0).
                 AssertUVs(1, 0, 1, 1, 0, 0)
                 Click(form.btnRotateMinus)
                 form.nuRotate.Value = 45
                 AssertUVs(0, 0, 1, 0, 0, 1)
             End Sub)
    End Sub

    <Fact>
    Public Sub FlipMirrorsAboutTheCentre()
        OnUI(Sub(form)
                 Prepare(form)
                 Click(form.btnFlipU)
                 ' U becomes 1 - U, so (0, 1) becomes (1, 1); the following flip then makes V into
                 ' 1 - V.
                 AssertUVs(1, 0, 0, 0, 1, 1)
                 Click(form.btnFlipV)
                 AssertUVs(1, 1, 0, 1, 1, 0)
             End Sub)
    End Sub

    <Fact>
    Public Sub WrapKeepsTheFractionalPart()
        OnUI(Sub(form)
                 Prepare(form, New UV(1.25, -0.25))
                 Click(form.btnUvWrap)
                 ' -0.25 wraps to 0.75, the part above its floor, and a value of exactly 1 wraps
                 ' to 0.
                 AssertUVs(0.25, 0.75, 0, 0, 0, 0)
             End Sub)
    End Sub

    <Fact>
    Public Sub ClampHoldsToTheNearestEdge()
        OnUI(Sub(form)
                 Prepare(form, New UV(1.25, -0.25))
                 Click(form.btnUvClamp)
                 ' Values are held to 0 to 1, and values already at 0 or 1 stay where they are.
                 AssertUVs(1, 0, 1, 0, 0, 1)
             End Sub)
    End Sub

    <Fact>
    Public Sub ConformTakesTheUVsOfUnselectedNeighboursOnTheSameSlot()
        OnUI(Sub(form)
                 Prepare(form)
                 ' polygon 1 shares vertices 1 and 2; a polygon on another slot gives vertex 0 a UV
                 CurModel.PolyList.Add(New Triangle With {.Vert1 = 0, .Vert2 = 3, .Vert3 = 3, .UV1 = New UV(0.9, 0.9), .TextureNum = 1})
                 Click(form.btnConformUVs)
                 ' Vertices 1 and 2 take Untouched from unselected polygon 1; vertex 0 keeps (0,
                 ' 0) because its only other polygon is on another slot.
                 AssertUVs(0, 0, 0.3, 0.7, 0.3, 0.7)
             End Sub)
    End Sub

    <Fact>
    Public Sub GouraudToUVShadesTowardsTheCamera()
        OnUI(Sub(form)
                 ' polygon 0 faces the camera on +Z; polygon 2, behind it, faces away
                 Prepare(form)
                 ' Seven vertices: polygon 0 now lies in z = 0 winding towards +Z, and polygon 1
                 ' at z = -10 winds the other way.
                 CurModel.AllocVerts(1, 7)
                 Dim positions As Vector() = {New Vector(0, 0, 0), New Vector(8, 0, 0), New Vector(0, 8, 0), New Vector(0, 0, 9), New Vector(0, 0, -10), New Vector(0, 8, -10), New Vector(8, 0, -10)}
                 For v As Integer = 0 To 6
                     CurModel.SetVert(0, CUInt(v), positions(v))
                 Next
                 CurModel.PolyList(1) = New Triangle With {.Vert1 = 4, .Vert2 = 5, .Vert3 = 6, .IsSelected = True}
                 CurModel.PolyList.Add(New Triangle With {.Vert1 = 3, .Vert2 = 3, .Vert3 = 3, .UV1 = Untouched, .UV2 = Untouched, .UV3 = Untouched})
                 Click(form.btnGouraudToUV)

                 ' One value per vertex: 255 for the three of the polygon facing the camera, 0 for
                 ' the others, vertex 3 included, which only unselected polygon 2 uses.
                 Assert.Equal(New Byte() {255, 255, 255, 0, 0, 0, 0}, CurModel.GouraudValues)
                 ' A vertex at 255 gets UV (1, 1) and one at 0 gets (0, 0), and polygon 2, not
                 ' selected, keeps its UVs.
                 Assert.True(CurModel.PolyList(0).UV2 = New UV(1, 1))
                 Assert.True(CurModel.PolyList(1).UV3 = New UV(0, 0))
                 Assert.True(CurModel.PolyList(2).UV1 = Untouched)
             End Sub)
    End Sub

End Class
