' Rebakes a texture from one UV layout to another: each triangle in the source texture, placed by
' data file 1's UVs, is copied pixel by pixel to where data file 2's matching triangle sits in a
' new bitmap of the chosen size, which is then saved as BMP. btnOK_Click drives the work through
' DrawTriangle, which turns UVs into pixel points and hands DrawTriangleGeneric a copying
' callback. That routine tests each pixel with InsideTriangle and BehindLine and interpolates
' source coordinates by barycentric weights.
Imports System.Drawing.Imaging

Public Class ConvertTextureForm
    ''' <summary>
    ''' Tests the point's side of the directed line A→B by the sign of the cross product of B−A and
    ''' pt−A; dividing by the squared length of AB keeps that sign. With A=(0,0) and B=(1,0),
    ''' pt=(0,-1) gives -1 and true, and pt=(0,1) gives 1 and false; a point on the line counts as
    ''' behind.
    ''' </summary>
    Private Function BehindLine(ByVal A As PointF, ByVal B As PointF, ByVal pt As PointF) As Boolean
        B.X -= A.X : B.Y -= A.Y
        pt.X -= A.X : pt.Y -= A.Y
        Return (pt.Y * B.X - pt.X * B.Y) / (B.X * B.X + B.Y * B.Y) <= 0
    End Function

    ''' <summary>
    ''' C's side of AB fixes the winding, and the edges are walked to match it, so either winding
    ''' works; points on an edge count as inside.
    ''' </summary>
    Private Function InsideTriangle(ByVal A As PointF, ByVal B As PointF, ByVal C As PointF, ByVal pt As PointF) As Boolean
        If BehindLine(A, B, C) Then
            Return BehindLine(A, B, pt) And BehindLine(B, C, pt) And BehindLine(C, A, pt)
        Else
            Return BehindLine(B, A, pt) And BehindLine(C, B, pt) And BehindLine(A, C, pt)
        End If
    End Function

    Private Sub DrawTriangle(ByVal src As FastPixel, ByVal dst As FastPixel, ByVal srcA As UnModel.UV, ByVal srcB As UnModel.UV, ByVal srcC As UnModel.UV, ByVal dstA As UnModel.UV, ByVal dstB As UnModel.UV, ByVal dstC As UnModel.UV)
        ' Destination UVs are scaled by the output size and source UVs by the texture size, and
        ' CInt rounds each interpolated source point to one texel.
        DrawTriangleGeneric(dst.Width, dst.Height, UVToPointF(dstA, New Size(dst.Width, dst.Height)), UVToPointF(dstB, New Size(dst.Width, dst.Height)), UVToPointF(dstC, New Size(dst.Width, dst.Height)), UVToPointF(srcA, New Size(src.Width, src.Height)), UVToPointF(srcB, New Size(src.Width, src.Height)), UVToPointF(srcC, New Size(src.Width, src.Height)), Sub(x, y, data) dst.SetPixel(x, y, src.GetPixel(CInt(data.X), CInt(data.Y))))
    End Sub

    Private Function UVToPointF(ByVal uv As UnModel.UV, ByVal size As Size) As PointF
        ' V is flipped because bitmap rows grow downward: V=0.25 on a 256-high bitmap gives Y=192.
        Return New PointF() With {.X = CSng(uv.U * size.Width), .Y = CSng((1 - uv.V) * size.Height)}
    End Function
    Public Delegate Sub DrawTriCallback(ByVal x As Integer, ByVal y As Integer, ByVal data As PointF)
    Private Sub DrawTriangleGeneric(ByVal bmpWidth As Integer, ByVal bmpHeight As Integer, ByVal A As PointF, ByVal B As PointF, ByVal C As PointF, ByVal data1 As PointF, ByVal data2 As PointF, ByVal data3 As PointF, ByVal func As DrawTriCallback)
        Dim x1 As Single = A.X
        Dim y1 As Single = A.Y
        Dim x2 As Single = B.X
        Dim y2 As Single = B.Y
        Dim x3 As Single = C.X
        Dim y3 As Single = C.Y

        Dim startX As Integer = CInt(Math.Min(x1, Math.Min(x2, x3)))
        Dim startY As Integer = CInt(Math.Min(y1, Math.Min(y2, y3)))
        Dim endX As Integer = CInt(Math.Max(x1, Math.Max(x2, x3)))
        Dim endY As Integer = CInt(Math.Max(y1, Math.Max(y2, y3)))

        startX = Math.Max(startX, 0)
        startY = Math.Max(startY, 0)
        endX = Math.Min(endX, bmpWidth - 1)
        endY = Math.Min(endY, bmpHeight - 1)

        ' Twice the signed area of ABC; its sign follows the winding and cancels in each weight
        ' below.
        Dim divider As Double = (y2 - y3) * (x1 - x3) + (x3 - x2) * (y1 - y3)
        ' A triangle whose corners lie on one line covers no area and has no weights to share.
        If divider = 0 Then Return
        Dim sum As PointF

        For x As Integer = startX To endX
            For y As Integer = startY To endY
                If InsideTriangle(A, B, C, New PointF(x, y)) Then
                    ' Barycentric weights for A, B and C that sum to 1; at x=x1, y=y1 part1's
                    ' numerator equals divider and part2's is 0, so A's pixel gets data1 exactly.
                    Dim part1 As Double = ((y2 - y3) * (x - x3) + (x3 - x2) * (y - y3)) / divider
                    Dim part2 As Double = ((y3 - y1) * (x - x3) + (x1 - x3) * (y - y3)) / divider
                    Dim part3 As Double = 1.0 - part1 - part2
                    sum.X = CSng(data1.X * part1 + data2.X * part2 + data3.X * part3)
                    sum.Y = CSng(data1.Y * part1 + data2.Y * part2 + data3.Y * part3)
                    func.Invoke(x, y, sum)
                End If
            Next
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If SaveTexDlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return
        ' Data file 1 gives each triangle's source UVs and slot; data file 2 gives where it lands
        ' in the output.
        Dim model As UnModel.Model = New UnModel.Model(tbDatafile1.Text, "")
        Dim model2 As UnModel.Model = New UnModel.Model(tbDatafile2.Text, "")

        Dim srcBmp As Bitmap = GlobalStuff.LoadBitmap(tbTexture.Text)
        ' LoadBitmap has already said why the texture can't be read; nothing is written.
        If srcBmp Is Nothing Then Return
        ' Pixels no triangle covers keep the new bitmap's initial value.
        Dim dstBmp As Bitmap = New Bitmap(CInt(nuWidth.Value), CInt(nuHeight.Value))
        Dim src As FastPixel = New FastPixel(srcBmp)
        Dim dst As FastPixel = New FastPixel(dstBmp)
        src.Lock()
        dst.Lock()
        ' Triangles are paired by index, so both models must list them in the same order. Extra
        ' triangles in the longer list are skipped, and so are pairs whose triangle in data file 1
        ' is on another slot than the Slot box's.
        For i As Integer = 0 To Math.Min(model.PolyList.Count, model2.PolyList.Count) - 1
            Dim p1 As UnModel.Triangle = model.PolyList(i)
            Dim p2 As UnModel.Triangle = model2.PolyList(i)
            If p1.TextureNum <> nuSlot.Value Then Continue For
            DrawTriangle(src, dst, p1.UV1, p1.UV2, p1.UV3, p2.UV1, p2.UV2, p2.UV3)
        Next
        src.Unlock(False)
        ' Only dst, the bitmap drawn into and then saved, is unlocked with True.
        dst.Unlock(True)
        ' Written as BMP whatever extension the chosen name has.
        dstBmp.Save(SaveTexDlg.FileName, Imaging.ImageFormat.Bmp)
        srcBmp.Dispose()
        dstBmp.Dispose()
    End Sub

    Private Sub btnDatafile1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatafile1.Click
        ' OpenDataDlg serves both data file boxes; cancelling leaves the box unchanged.
        If OpenDataDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbDatafile1.Text = OpenDataDlg.FileName
        End If
    End Sub

    Private Sub btnDatafile2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatafile2.Click
        If OpenDataDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbDatafile2.Text = OpenDataDlg.FileName
        End If
    End Sub

    Private Sub btnTexture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTexture.Click
        If OpenTexDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbTexture.Text = OpenTexDlg.FileName
        End If
    End Sub

End Class
