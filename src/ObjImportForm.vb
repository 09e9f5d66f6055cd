' Loads one or more OBJ files as the frames of an animated model and builds a Model from them when
' the dialog is confirmed. The Frames list and the lbFrames items are kept parallel, so one index
' refers to the same frame in both. RefreshInfo fills the cached bound fields, and the fit methods
' read them, so it must run after the frame list changes. The user adds files, can fill the move
' and scale boxes with the fit buttons, and presses OK. GenerateModel then triangulates frame 0's
' polygons and writes every frame's transformed vertices. ShowWindow returns that Model, or
' Nothing if the dialog was not accepted.
Imports System.IO
Imports U3Dbinread.UnModel

Public Class ObjImportForm

    ''' <summary>
    ''' Frame order is the animation order; index i here matches item i in lbFrames.
    ''' </summary>
    Dim Frames As New List(Of OBJ)
    Dim Model As Model
    'Cache
    Dim xMin, xMax, yMin, yMax, zMin, zMax As Double
    Dim uMin, uMax, vMin, vMax As Double

    Sub New()

        ' Этот вызов является обязательным для конструктора форм Me.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub

    ''' <summary>
    ''' Each new frame is compared with frame 0, so the first file always passes. This does not
    ''' refresh the bounds; btnAdd_Click calls RefreshInfo once after adding all the files.
    ''' </summary>
    Sub AddFile(ByVal file As String)
        lbFrames.Items.Add(file)
        Frames.Add(New OBJ(file))
        'Unmatched vertex count check
        Dim vertCount = Frames(Frames.Count - 1).VertexList.Count
        If Not vertCount = Frames(0).VertexList.Count Then
            MessageBox.Show("Frame """ & file & """ has different vertex count (" & CStr(vertCount) & ").", "Warning")
        End If
    End Sub

    Sub RemoveFile(ByVal num As Integer)
        Frames.RemoveAt(num)
        lbFrames.Items.RemoveAt(num)
        RefreshInfo()
    End Sub

    Private Sub ObjImportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbFrames.HorizontalScrollbar = True
    End Sub

    ''' <summary>
    ''' The minimums start at +infinity and the maximums at -infinity, so the first vertex seen sets
    ''' both. Coordinate bounds span all frames, while UV bounds and counts come from frame 0 only.
    ''' </summary>
    Sub RefreshInfo()
        'Bounds
        xMin = Double.PositiveInfinity
        yMin = Double.PositiveInfinity
        zMin = Double.PositiveInfinity
        uMin = Double.PositiveInfinity
        vMin = Double.PositiveInfinity
        xMax = Double.NegativeInfinity
        yMax = Double.NegativeInfinity
        zMax = Double.NegativeInfinity
        uMax = Double.NegativeInfinity
        vMax = Double.NegativeInfinity
        'Coordinates
        For Each f As OBJ In Frames
            For Each v As Vector In f.VertexList
                If v.X < xMin Then xMin = v.X
                If v.Y < yMin Then yMin = v.Y
                If v.Z < zMin Then zMin = v.Z
                If v.X > xMax Then xMax = v.X
                If v.Y > yMax Then yMax = v.Y
                If v.Z > zMax Then zMax = v.Z
            Next
        Next
        ' With no vertices, as when every frame is removed, the bounds go back to 0.
        If Double.IsInfinity(xMin) Then xMin = 0 : yMin = 0 : zMin = 0 : xMax = 0 : yMax = 0 : zMax = 0
        'Textures
        If Frames.Count > 0 AndAlso Frames(0).UVList.Count > 0 Then
            For Each uv As UV In Frames(0).UVList
                If uv.U < uMin Then uMin = uv.U
                If uv.V < vMin Then vMin = uv.V
                If uv.U > uMax Then uMax = uv.U
                If uv.V > vMax Then vMax = uv.V
            Next
        Else
            uMin = 0
            vMin = 0
            uMax = 0
            vMax = 0
        End If
        '
        lbXMin.Text = CStr(xMin)
        lbYMin.Text = CStr(yMin)
        lbZMin.Text = CStr(zMin)
        lbUMin.Text = CStr(uMin)
        lbVMin.Text = CStr(vMin)
        '
        lbXMax.Text = CStr(xMax)
        lbYMax.Text = CStr(yMax)
        lbZMax.Text = CStr(zMax)
        lbUMax.Text = CStr(uMax)
        lbVMax.Text = CStr(vMax)
        'Counts
        lbVerts.Text = CStr(If(Frames.Count > 0, Frames(0).VertexList.Count, 0))
        lbPolys.Text = CStr(If(Frames.Count > 0, Frames(0).PolyList.Count, 0))
    End Sub

    Public Function ShowWindow() As Model
        ' Model is only assigned by GenerateModel, which runs just before btnOK_Click sets the OK
        ' result.
        If ShowDialog(Form1) = Windows.Forms.DialogResult.OK Then Return Model
        Return Nothing
    End Function

    Sub GenerateModel()
        Dim translate As New Vector(CSng(nuMoveX.Value), CSng(nuMoveY.Value), CSng(nuMoveZ.Value))
        Dim scale As Double = CDbl(nuScaleOverall.Value)
        Model = New Model()
        'Groups
        Dim g As OBJ.GroupTreatment
        If rbGroupsToTexSlots.Checked Then g = OBJ.GroupTreatment.GroupsToTexSlots
        If rbGroupsGSyntax.Checked Then g = OBJ.GroupTreatment.GSyntax
        'Polygons are the same, so adding from first one
        For i As Integer = 0 To Frames(0).PolyList.Count - 1
            Model.PolyList.AddRange(Frames(0).PolygonToTris(i, g))
        Next
        'Vertices, UVs are the same
        Model.AllocVerts(CUInt(Frames.Count), CUInt(Frames(0).VertexList.Count))
        For i1 As Integer = 0 To Frames.Count - 1
            ' Every frame is read up to frame 0's vertex count; AddFile only warns when counts
            ' differ, and a shorter frame leaves its missing vertices at 0.
            For i2 As Integer = 0 To Math.Min(Frames(0).VertexList.Count, Frames(i1).VertexList.Count) - 1
                ' Translation is applied before scaling: x=10 with move -6 and scale 2 gives 8.
                Model.SetVert(CUInt(i1), CUInt(i2), (Frames(i1).VertexList(i2) + translate) * scale)
            Next
        Next

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' GenerateModel indexes Frames(0), so at least one frame is required.
        If Frames.Count = 0 Then
            MessageBox.Show("There are no frames to import. Add at least one .obj file.", "Error")
            Return
        End If
        GenerateModel()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Removal only happens when exactly one frame is selected.
        If lbFrames.SelectedItems.Count = 1 Then
            RemoveFile(lbFrames.SelectedIndex)
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If OpenDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            For Each file As String In OpenDlg.FileNames
                AddFile(file)
            Next
            RefreshInfo()
        End If
    End Sub

    Private Sub btnScaleToFit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScaleToFit.Click
        ScaleToFit()
    End Sub

    Sub MoveAndScaleToFit()
        Dim cx, cy, cz As Double
        Dim x1t, y1t, z1t As Double
        Dim x2t, y2t, z2t As Double
        Dim largest As Double
        '
        cx = 0.5 * (-xMax - xMin)
        cy = 0.5 * (-yMax - yMin)
        cz = 0.5 * (-zMax - zMin)

        'Find values relative to pivot
        x1t = xMin + cx
        y1t = yMin + cy
        z1t = zMin + cz
        x2t = xMax + cx
        y2t = yMax + cy
        z2t = zMax + cz
        'Find maxAbs
        largest = MaxAbs(x1t, y1t, z1t, x2t, y2t, z2t)
        'Set parameters; with nothing loaded there is no size to fit, and the scale stays
        If largest > 0 Then nuScaleOverall.Value = CDec((1 / largest) * (128D - nuFitMargin.Value))
        nuMoveX.Value = CDec(cx)
        nuMoveY.Value = CDec(cy)
        nuMoveZ.Value = CDec(cz)
    End Sub

    Function MaxAbs(ByVal ParamArray values() As Double) As Double
        ' At least one value is required, because values(0) is read unconditionally.
        Dim max As Double = Math.Abs(values(0))
        For i As Integer = 1 To values.GetUpperBound(0)
            If Math.Abs(values(i)) > max Then max = Math.Abs(values(i))
        Next
        Return max
    End Function

    Sub ScaleToFit()
        Dim largest As Double
        'Var
        Dim cx As Decimal = nuMoveX.Value
        Dim cy As Decimal = nuMoveY.Value
        Dim cz As Decimal = nuMoveZ.Value
        'Find Max absolute value
        largest = MaxAbs(xMin + CDbl(cx), yMin + CDbl(cy), zMin + CDbl(cz), _
                           xMax + CDbl(cx), yMax + CDbl(cy), zMax + CDbl(cz))
        'Set parameter; with nothing loaded there is no size to fit, and the scale stays
        If largest > 0 Then nuScaleOverall.Value = CDec((1 / largest) * (128D - nuFitMargin.Value))
    End Sub

    Private Sub btnMoveScaleToFit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveScaleToFit.Click
        MoveAndScaleToFit()
    End Sub

    Private Sub HelpLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles HelpLink.LinkClicked
        MessageBox.Show(My.Resources.ObjImportHelp, "Help")
    End Sub
End Class
