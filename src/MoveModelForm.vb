''' <summary>
''' Moves the current model by a fixed step: each button scales a unit vector along one axis by the
''' numeric box value and passes it to MoveModel, which shifts the vertices.
''' </summary>
Public Class MoveModelForm
    Public Sub MoveModel(ByVal amount As UnModel.Vector)
        ' Each vertex of CurFrame is read, offset by amount and written back; with zero vertices
        ' nothing moves, but the update is still raised.
        For i = 0 To GlobalStuff.CurModel.VertCount - 1
            GlobalStuff.CurModel.SetVert(GlobalStuff.CurFrame, i, GlobalStuff.CurModel.GetVert(GlobalStuff.CurFrame, i, 0) + amount)
        Next
        ' Raised once, after the whole loop, so listeners see the finished move.
        GlobalStuff.GlobalEvents.ModelUpdated()
    End Sub

    Private Sub btnXPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXPlus.Click
        ' With nuAmount at 5 this gives (5,0,0); the minus handlers negate the axis instead.
        Call MoveModel(New UnModel.Vector(1, 0, 0) * nuAmount.Value)
    End Sub

    Private Sub btnXMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXMinus.Click
        Call MoveModel(New UnModel.Vector(-1, 0, 0) * nuAmount.Value)
    End Sub

    Private Sub btnYPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYPlus.Click
        Call MoveModel(New UnModel.Vector(0, 1, 0) * nuAmount.Value)
    End Sub

    Private Sub btnYMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYMinus.Click
        Call MoveModel(New UnModel.Vector(0, -1, 0) * nuAmount.Value)
    End Sub

    Private Sub btnZPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZPlus.Click
        Call MoveModel(New UnModel.Vector(0, 0, 1) * nuAmount.Value)
    End Sub

    Private Sub btnZMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZMinus.Click
        Call MoveModel(New UnModel.Vector(0, 0, -1) * nuAmount.Value)
    End Sub
End Class
