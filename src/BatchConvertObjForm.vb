' Converts a user-chosen list of OBJ models into mesh files plus an import script, one set per
' input. The add and remove buttons edit the list and the output button fills the folder box. OK
' reads the group option, runs ProcessFile on each listed path, then closes with an OK result.
' ProcessFile loads the model, centres and scales its vertices into a fixed range, and splits each
' polygon into triangles. It writes two .3d files and a .uc script whose origin and scale lines
' are derived from that transform.
Imports System.IO

Public Class BatchConvertObjForm

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim groupTreatment As OBJ.GroupTreatment

        If rbGroupsIgnore.Checked Then
            groupTreatment = OBJ.GroupTreatment.Ignore
        ElseIf rbGroupsToTexSlots.Checked Then
            groupTreatment = OBJ.GroupTreatment.GroupsToTexSlots
        ElseIf rbGroupsGSyntax.Checked Then
            groupTreatment = OBJ.GroupTreatment.GSyntax
        End If

        Dim i As Integer

        ' A folder is required only when there is something to convert, so an empty list closes
        ' the dialog with OK and no folder.
        If tbOutput.Text = "" AndAlso lbModels.Items.Count > 0 Then
            MessageBox.Show("Choose an output folder first.", "Error")
            Return
        End If

        ' Files are converted in list order, all with the same group option and output folder.
        For i = 0 To lbModels.Items.Count - 1
            ProcessFile(CStr(lbModels.Items(i)), groupTreatment, tbOutput.Text)
        Next

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim i As Integer

        If OpenDlg.ShowDialog() = DialogResult.OK Then
            ' Selected files are appended in dialog order, and paths already in the list are added
            ' again.
            For i = 0 To OpenDlg.FileNames.Length - 1
                lbModels.Items.Add(OpenDlg.FileNames(i))
            Next
        End If
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Removal happens only when exactly one item is selected; with none or several selected,
        ' the click does nothing.
        If (lbModels.SelectedItems.Count = 1) Then
            lbModels.Items.RemoveAt(lbModels.SelectedIndices(0))
        End If
    End Sub


    Sub ProcessFile(ByVal file As String, ByVal gt As OBJ.GroupTreatment, ByVal outputDir As String)
        Dim obj As New OBJ(file)

        Dim i As Integer
        Dim v As UnModel.Vector

        ' Bounds start at opposite infinities, so the first vertex sets both min and max on every
        ' axis.
        Dim mins As New UnModel.Vector(Single.PositiveInfinity, Single.PositiveInfinity, Single.PositiveInfinity)
        Dim maxs As New UnModel.Vector(Single.NegativeInfinity, Single.NegativeInfinity, Single.NegativeInfinity)

        For Each v In obj.VertexList
            If (v.X < mins.X) Then mins.X = v.X
            If (v.Y < mins.Y) Then mins.Y = v.Y
            If (v.Z < mins.Z) Then mins.Z = v.Z
            If (v.X > maxs.X) Then maxs.X = v.X
            If (v.Y > maxs.Y) Then maxs.Y = v.Y
            If (v.Z > maxs.Z) Then maxs.Z = v.Z
        Next
        ' With no vertices the bounds are 0.
        If obj.VertexList.Count = 0 Then mins = New UnModel.Vector(0, 0, 0) : maxs = mins

        Dim trans As UnModel.Vector

        ' trans is minus the bounding-box centre per axis. For example, X from -4 to 0 gives
        ' trans.X = 2, span 4 and scale 63.5, so -4 maps to (-4+2)*63.5 = -127.
        trans.X = -(maxs.X + mins.X) / 2
        trans.Y = -(maxs.Y + mins.Y) / 2
        trans.Z = -(maxs.Z + mins.Z) / 2

        ' Each axis span maps onto 254 units, so coordinates fall in -127..127. In the example,
        ' 254/8 = 31.75, and 6 becomes (6-2)*31.75 = 127. A flat axis keeps scale 1, as its
        ' coordinates are all 0 once centred.
        Dim span As UnModel.Vector = maxs - mins
        If span.X = 0 Then span.X = 254
        If span.Y = 0 Then span.Y = 254
        If span.Z = 0 Then span.Z = 254
        Dim scale As UnModel.Vector = New UnModel.Vector(254, 254, 254) / span

        Dim m As UnModel.Model = New UnModel.Model

        ' Each source polygon adds the triangles PolygonToTris returns for it under the chosen
        ' group option.
        For i = 0 To obj.PolyList.Count - 1
            m.PolyList.AddRange(obj.PolygonToTris(i, gt))
        Next

        ' Storage is allocated for one frame holding every OBJ vertex, matching the one-frame
        ' sequences written to the script.
        m.AllocVerts(1, CUInt(obj.VertexList.Count))

        For i = 0 To obj.VertexList.Count - 1
            ' Vertex indices are kept, so the triangles' vertex references stay valid; each vertex
            ' is translated before it is scaled.
            m.SetVert(0, CUInt(i), (obj.VertexList(i) + trans) * scale)
        Next

        Dim filename = System.IO.Path.GetFileNameWithoutExtension(file)
        ' Both .3d files use the input name without its extension plus a _d or _a suffix; the
        ' script refers to them inside a Models folder.
        m.Save(Path.Combine(outputDir, filename & "_d.3d"), Path.Combine(outputDir, _
                               filename & "_a.3d"))

        Using w As New StreamWriter(Path.Combine(outputDir, filename & ".uc"))
            w.Write("#exec MESH IMPORT MESH=""")
            w.Write(filename)
            w.Write(""" ANIVFILE=""Models\")
            w.Write(filename)
            w.Write("_a.3d"" DATAFILE=""Models\")
            w.Write(filename)
            w.WriteLine("_d.3d""")

            w.Write("#exec MESH ORIGIN MESH=""")
            w.Write(filename)
            w.Write(""" X=")
            ' ORIGIN gets the negated translation, which is the box centre, with Y and Z swapped;
            ' in the example, X=-2.
            w.Write(Utils.NumToStr(-trans.X))
            w.Write(" Y=")
            w.Write(Utils.NumToStr(-trans.Z))
            w.Write(" Z=")
            w.WriteLine(Utils.NumToStr(-trans.Y))

            w.Write("#exec MESHMAP SCALE MESHMAP=""")
            w.Write(filename)
            w.Write(""" X=")
            ' MESHMAP scale is 0.1 divided by the applied scale, 0.2 for the value taken from Y,
            ' with Y and Z swapped as in ORIGIN; in the example, X is 0.1/63.5.
            w.Write(Utils.NumToStr(0.1 / scale.X))
            w.Write(" Y=")
            w.Write(Utils.NumToStr(0.1 / scale.Z))
            w.Write(" Z=")
            w.WriteLine(Utils.NumToStr(0.2 / scale.Y))

            w.Write("#exec MESH SEQUENCE MESH=""")
            w.Write(filename)
            w.WriteLine("""  SEQ=All STARTFRAME=0 NUMFRAMES=1")

            w.Write("#exec MESH SEQUENCE MESH=""")
            w.Write(filename)
            w.WriteLine("""  SEQ=Still STARTFRAME=0 NUMFRAMES=1")
        End Using
    End Sub

    Private Sub btnOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutput.Click
        ' Cancelling leaves the previous folder text unchanged.
        If FolderDlg.ShowDialog() = DialogResult.OK Then
            tbOutput.Text = FolderDlg.SelectedPath
        End If
    End Sub
End Class
