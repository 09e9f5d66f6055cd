Public Class RenderUVForm
    Public Overloads Function ShowDialog(ByRef outParams As UVRenderParams) As System.Windows.Forms.DialogResult
        ' Blocks until the modal form closes, then copies both resolution spin boxes into
        ' outParams whatever the result, so callers must check the returned value.
        Dim result As System.Windows.Forms.DialogResult = ShowDialog()
        outParams.Width = Convert.ToInt32(nuResX.Value)
        outParams.Height = Convert.ToInt32(nuResY.Value)
        Return result
    End Function
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Assigning DialogResult closes the modal form and makes ShowDialog return OK.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
