Public Class RemapTexForm

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Lookup table where entry i holds the new slot for triangles now on slot i, so setting
        ' nu3 to 5 moves slot 3 triangles to slot 5.
        Dim RemapArr(GlobalStuff.NumTexSlots - 1) As Byte
        RemapArr(0) = Convert.ToByte(nu0.Value)
        RemapArr(1) = Convert.ToByte(nu1.Value)
        RemapArr(2) = Convert.ToByte(nu2.Value)
        RemapArr(3) = Convert.ToByte(nu3.Value)
        RemapArr(4) = Convert.ToByte(nu4.Value)
        RemapArr(5) = Convert.ToByte(nu5.Value)
        RemapArr(6) = Convert.ToByte(nu6.Value)
        RemapArr(7) = Convert.ToByte(nu7.Value)
        RemapArr(8) = Convert.ToByte(nu8.Value)

        Dim TempTri As UnModel.Triangle
        ' Each triangle is read, remapped and written back at the same index in PolyList.
        For x = 0 To GlobalStuff.CurModel.PolyList.Count - 1
            TempTri = GlobalStuff.CurModel.PolyList(x)
            ' Texture numbers outside 0 to NumTexSlots-1 are kept as they are, so they never index
            ' past the table.
            If (TempTri.TextureNum >= 0) And (TempTri.TextureNum < GlobalStuff.NumTexSlots) Then
                TempTri.TextureNum = RemapArr(TempTri.TextureNum)
            End If
            GlobalStuff.CurModel.PolyList(x) = TempTri
        Next

        ' Tells the caller that the model's textures were remapped.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
