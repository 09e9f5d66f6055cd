' Draws the UV layout of the current model's triangles for one texture slot, optionally over that
' slot's texture bitmap, and lets the user edit the UVs with the mouse. Global model and selection
' events and most control changes only call Refresh, whose Paint handler calls RenderUVs in the
' area below Panel1. MouseDown picks a target according to EditMode and records the starting
' state, and MouseMove writes new UVs into CurModel.PolyList and raises ModelUpdated, which
' repaints. UV and window coordinates are converted with V flipped, so V = 0 is the bottom edge of
' the drawing area.
Imports U3Dbinread.UnModel
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class TexUVPreviewForm

	Private WithEvents GlobalEvents As EventsClass = GlobalStuff.GlobalEvents

	Public Sub OnModelLoaded() Handles GlobalEvents.OnModelLoaded
		Refresh()
	End Sub

	Public Sub OnPolySelected() Handles GlobalEvents.OnSelectionUpdated
		Refresh()
	End Sub

	Public Sub OnModelUpdated() Handles GlobalEvents.OnModelUpdated
		Refresh()
	End Sub

	Private Sub TexUVPreviewForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

		Dim slot As Decimal = nuSlotNum.Value

		Dim img As Image = Nothing
		If cbShowTexture.Checked And GLView.BitmapsToDraw(slot) IsNot Nothing Then
			img = GLView.BitmapsToDraw(slot)
		End If

		' Moves the origin to just below Panel1, so RenderUVs draws from (0,0) into an area whose
		' height is the client height minus the panel.
		e.Graphics.TranslateTransform(0, Panel1.Height)
		RenderUVs(slot, ClientRectangle.Width, ClientRectangle.Height - Panel1.Height, Not cbShowSelectedOnly.Checked, e.Graphics, btnLineColor.BackColor, img)

	End Sub

	' Draws the image stretched to width x height, if one is given, then the outline of every
	' polygon on that texture slot (only the selected ones unless allPolys) in lineColor.
	Public Sub RenderUVs(ByVal slot As Byte, ByVal width As Integer, ByVal height As Integer, ByVal allPolys As Boolean, ByVal g As Graphics, ByVal lineColor As Color, ByVal img As Image)
		If img IsNot Nothing Then g.DrawImage(img, 0, 0, width, height)
		Using pen As New Pen(lineColor)
			For Each tri As Triangle In CurModel.PolyList
				If tri.TextureNum = slot And (allPolys Or tri.IsSelected) Then
					' The three UV corners become one closed outline. For example, with width and
					' height 256, U = 0.5 and V = 0.25 map to (128, 192).
					g.DrawPolygon(pen, New PointF() {UVToPoint(tri.UV1, width, height), UVToPoint(tri.UV2, width, height), UVToPoint(tri.UV3, width, height)})
				End If
			Next
		End Using
	End Sub

	Private Shared Function UVToPoint(ByVal uv As UnModel.UV, ByVal width As Integer, ByVal height As Integer) As PointF
		Return New PointF(uv.U * width, (1 - uv.V) * height)
	End Function

	''' <summary>
	''' EditMode is never initialized, so it starts as MoveTris until a radio button changes it.
	''' </summary>
	Public Enum EEditMode
		MoveTris
		MoveSingleVerts
		MoveSharedVerts
		RotateTris
	End Enum

	Public Function UVToWindow(ByVal uv As UnModel.UV) As PointF
		' Uses the same mapping as painting, plus the panel offset. WindowToUV below is its
		' inverse.
		Return New PointF(uv.U * ClientRectangle.Width, Panel1.Height + (1 - uv.V) * (ClientRectangle.Height - Panel1.Height))
	End Function

	Public Function WindowToUV(ByVal pos As PointF) As UnModel.UV
		' Example: a 256-wide client, 300 high, with a 44-pixel panel leaves a 256-pixel area, and
		' point (64, 108) gives U = 0.25 and V = 1 - 64/256 = 0.75.
		Return New UnModel.UV(pos.X / ClientRectangle.Width, 1 - (pos.Y - Panel1.Height) / (ClientRectangle.Height - Panel1.Height))
	End Function

	Dim EditMode As EEditMode
	''' <summary>
	''' The start position and InitialTriState let MouseMove compute each triangle move from the
	''' press point. Offsets therefore do not accumulate across move events.
	''' </summary>
	Dim InitialMousePosUv As UnModel.UV
	Dim InitialTriState As UnModel.Triangle
	Dim InitialVertPos As UnModel.UV
	Dim SelectedTri As UInteger
	''' <summary>
	''' Identifies one corner: an index into CurModel.PolyList and a wedge number from 1 to 3.
	''' </summary>
	Structure SelectedVert
		Dim TriNum As UInteger
		Dim WedgeNum As Byte
	End Structure
	Dim SelectedVerts As New List(Of SelectedVert)
	''' <summary>
	''' Gates MouseMove. It is set only when the press lands below Panel1 and a target is found.
	''' </summary>
	Dim IsMousePressed As Boolean

	Private Sub TexUVPreviewForm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
		Refresh()
	End Sub

	Private Sub nuSlotNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nuSlotNum.ValueChanged
		Refresh()
	End Sub

	Private Sub TexUVPreviewForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Keeps the slot selector within the valid slots, from 0 to NumTexSlots - 1.
		nuSlotNum.Maximum = GlobalStuff.NumTexSlots - 1
	End Sub

	Private Sub btnRender_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRender.Click
		Dim params As UVRenderParams
		' The file dialog comes first. Nothing is rendered unless both dialogs return OK.
		If SaveUVsDlg.ShowDialog = Windows.Forms.DialogResult.OK AndAlso _
				RenderUVForm.ShowDialog(params) = Windows.Forms.DialogResult.OK Then
			Using bmp As New Bitmap(params.Width, params.Height), g As Graphics = Graphics.FromImage(bmp)
			' The export always draws every polygon on the slot in black with no texture, whatever
			' the checkbox settings.
			RenderUVs(CByte(nuSlotNum.Value), params.Width, params.Height, True, g, Color.Black, Nothing)
			bmp.Save(SaveUVsDlg.FileName)
			End Using
		End If
	End Sub

	Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoad.Click
		If OpenUvDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
			Dim mdl As New Model(OpenUvDlg.FileName, "")
			' UVs are copied by triangle index up to the shorter list. Example: with 100 current
			' and 80 loaded triangles, only indices 0 to 79 change.
			For t = 0 To Math.Min(CurModel.PolyList.Count, mdl.PolyList.Count) - 1
				Dim tri = CurModel.PolyList(t)
				tri.UV1 = mdl.PolyList(t).UV1
				tri.UV2 = mdl.PolyList(t).UV2
				tri.UV3 = mdl.PolyList(t).UV3
				CurModel.PolyList(t) = tri
			Next
			GlobalEvents.ModelUpdated()
		End If
	End Sub

	Private Sub TexUVPreviewForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
		' The target search below still runs for clicks on the panel, but dragging cannot start
		' there.
		If e.Y >= Panel1.Height Then IsMousePressed = True
		InitialMousePosUv = WindowToUV(e.Location)
		Dim slot As Decimal = nuSlotNum.Value
		Select Case EditMode
			Case EEditMode.MoveTris
				For t = 0 To CurModel.PolyList.Count - 1
					Dim this_tri = CurModel.PolyList(t)
					If this_tri.TextureNum = slot And (Not cbShowSelectedOnly.Checked Or this_tri.IsSelected) Then
						If InsideTriangle(this_tri.UV1, this_tri.UV2, this_tri.UV3, InitialMousePosUv) Then
							SelectedTri = t
							InitialTriState = this_tri
							' Exit Select skips the reset below, so a drag stays armed only when a
							' triangle was hit. A miss leaves SelectedTri at its old value, but
							' with dragging off.
							Exit Select
						End If
					End If
				Next
				IsMousePressed = False

			Case EEditMode.MoveSharedVerts, EEditMode.MoveSingleVerts
				SelectedVerts.Clear()
				' Squared distances are compared, which avoids square roots and still finds the
				' same nearest wedge.
				Dim min_distance As Single = System.Single.PositiveInfinity
				Dim found As Boolean = False
				Dim nearest_vert As New SelectedVert
				Dim nearest_uv As UnModel.UV
				For t = 0 To CurModel.PolyList.Count - 1
					Dim this_tri = CurModel.PolyList(t)
					If this_tri.TextureNum = slot And (Not cbShowSelectedOnly.Checked Or this_tri.IsSelected) Then
						For wdg = 1 To 3
							Dim wedge As Wedge = CurModel.GetWedge(CUInt(t), CByte(wdg))
							' Only wedges within the Near radius compete. If the radius finds
							' none, found stays False and no drag starts.
							If Near(InitialMousePosUv, wedge.UV) Then
								found = True
								Dim distance As Double = (wedge.UV.U - InitialMousePosUv.U) ^ 2 + (wedge.UV.V - InitialMousePosUv.V) ^ 2
								If distance < min_distance Then
									min_distance = distance
									nearest_vert.TriNum = t
									nearest_vert.WedgeNum = wdg
									nearest_uv = wedge.UV
								End If
							End If
						Next
					End If
				Next
				If Not found Then
					IsMousePressed = False
				Else
					If EditMode = EEditMode.MoveSingleVerts Then
						SelectedVerts.Add(nearest_vert)
					ElseIf EditMode = EEditMode.MoveSharedVerts Then
						' Collects every eligible wedge whose UV exactly equals the nearest one,
						' including the nearest wedge itself, so coincident corners move together.
						For tnum = 0 To CurModel.PolyList.Count - 1
							Dim this_tri = CurModel.PolyList(tnum)
							If this_tri.TextureNum = slot And (Not cbShowSelectedOnly.Checked Or this_tri.IsSelected) Then
								For wdg = 1 To 3
									Dim wedge As Wedge = CurModel.GetWedge(CUInt(tnum), CByte(wdg))
									If wedge.UV = nearest_uv Then
										Dim selvert As New SelectedVert
										selvert.TriNum = tnum
										selvert.WedgeNum = wdg
										SelectedVerts.Add(selvert)
									End If
								Next
							End If
						Next
					End If
				End If

			Case EEditMode.RotateTris
				' Rotation happens once per click and never starts a drag.
				IsMousePressed = False
				For t = 0 To CurModel.PolyList.Count - 1
					Dim this_tri = CurModel.PolyList(t)
					If this_tri.TextureNum = slot And (Not cbShowSelectedOnly.Checked Or this_tri.IsSelected) Then
						If InsideTriangle(this_tri.UV1, this_tri.UV2, this_tri.UV3, InitialMousePosUv) Then
							' Cycles the corners: UV1 takes the old UV3, UV2 the old UV1, and UV3
							' the old UV2. Only the first triangle hit is changed.
							Dim temp = this_tri.UV3
							this_tri.UV3 = this_tri.UV2
							this_tri.UV2 = this_tri.UV1
							this_tri.UV1 = temp
							CurModel.PolyList(t) = this_tri
							GlobalEvents.ModelUpdated()
							Exit For
						End If
					End If
				Next
		End Select

	End Sub

	Public Function Near(pt1 As UnModel.UV, pt2 As UV) As Boolean
		' The radius is 1/64 of UV space. Example: an offset of (0.01, 0.01) gives 0.0002, which
		' is below 0.000244, so the points are near.
		Return (pt1.U - pt2.U) ^ 2 + (pt1.V - pt2.V) ^ 2 < (1 / 64) ^ 2
	End Function

	Private Sub TexUVPreviewForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

		' If the button was released without this form seeing it, the drag ends here.
		If e.Button = Windows.Forms.MouseButtons.None Then
			IsMousePressed = False
		End If

		If Not IsMousePressed Then Exit Sub

		Dim pos As UnModel.UV = WindowToUV(e.Location)

		Select Case EditMode
			Case EEditMode.MoveTris
				Dim this_tri = CurModel.PolyList(SelectedTri)
				' Each corner is its start position plus the mouse offset, snapped to 1/255 but
				' not clipped, so a whole triangle can leave 0..1. Example: a start U of 0.5 and a
				' mouse U moving from 0.2 to 0.3 give 0.6, which becomes 153/255.
				this_tri.UV1.U = Round(InitialTriState.UV1.U + pos.U - InitialMousePosUv.U)
				this_tri.UV1.V = Round(InitialTriState.UV1.V + pos.V - InitialMousePosUv.V)
				this_tri.UV2.U = Round(InitialTriState.UV2.U + pos.U - InitialMousePosUv.U)
				this_tri.UV2.V = Round(InitialTriState.UV2.V + pos.V - InitialMousePosUv.V)
				this_tri.UV3.U = Round(InitialTriState.UV3.U + pos.U - InitialMousePosUv.U)
				this_tri.UV3.V = Round(InitialTriState.UV3.V + pos.V - InitialMousePosUv.V)
				CurModel.PolyList(SelectedTri) = this_tri

			Case EEditMode.MoveSingleVerts, EEditMode.MoveSharedVerts
				For i = 0 To SelectedVerts.Count - 1
					Dim selected_vert = SelectedVerts(i)
					Dim this_tri = CurModel.PolyList(selected_vert.TriNum)
					' Snapping and clipping are repeated each pass, but repeating them does not
					' change the result, and every selected wedge gets the same position.
					pos.U = Clip(Round(pos.U))
					pos.V = Clip(Round(pos.V))
					Select Case selected_vert.WedgeNum
						Case 1
							this_tri.UV1 = pos
						Case 2
							this_tri.UV2 = pos
						Case 3
							this_tri.UV3 = pos
					End Select
					CurModel.PolyList(selected_vert.TriNum) = this_tri
				Next
		End Select
		' Raised on every move while dragging, so listeners, including this form, repaint
		' continuously.
		GlobalEvents.ModelUpdated()

	End Sub

	Private Shared Function Round(ByVal num As Single) As Single
		' Snaps to multiples of 1/255. Math.Round rounds halves to even, so 0.5 * 255 = 127.5
		' becomes 128, giving about 0.50196.
		Return CSng(Math.Round(num * 255) / 255)
	End Function

	Private Shared Function Clip(ByVal num As Single) As Single
		' Limits a value to the range 0 to 1.
		Return Math.Max(0, Math.Min(1, num))
	End Function

	Private Shared Function InsideTriangle(ByVal uv1 As UV, ByVal uv2 As UV, ByVal uv3 As UV, ByVal pt As UV) As Boolean
		' The winding is checked first, so both clockwise and counter-clockwise triangles work. A
		' point exactly on an edge counts as outside. A zero-area triangle never contains a point,
		' because the three edge tests sum to zero and cannot all be positive.
		If Behind(uv1, uv2, uv3) Then
			Return Behind(uv1, uv2, pt) And Behind(uv2, uv3, pt) And Behind(uv3, uv1, pt)
		Else
			Return Behind(uv2, uv1, pt) And Behind(uv3, uv2, pt) And Behind(uv1, uv3, pt)
		End If
	End Function

	Private Shared Function Behind(ByVal line1 As UV, ByVal line2 As UV, ByVal pt As UV) As Boolean
		' Uses the sign of the 2D cross product of the edge and the point offset. The result is
		' true only when the point lies strictly to one side.
		Return (line2.U - line1.U) * (pt.V - line1.V) - (line2.V - line1.V) * (pt.U - line1.U) > 0
	End Function

	Private Sub rbMoveTris_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMoveTris.CheckedChanged
		If rbMoveTris.Checked Then EditMode = EEditMode.MoveTris
	End Sub

	Private Sub rbMoveSingleVerts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMoveSingleVerts.CheckedChanged
		If rbMoveSingleVerts.Checked Then EditMode = EEditMode.MoveSingleVerts
	End Sub

	Private Sub rbMoveSharedVerts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMoveSharedVerts.CheckedChanged
		If rbMoveSharedVerts.Checked Then EditMode = EEditMode.MoveSharedVerts
	End Sub

	Private Sub rbRotateTris_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRotateTris.CheckedChanged
		If rbRotateTris.Checked Then EditMode = EEditMode.RotateTris
	End Sub

	Private Sub btnLineColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLineColor.Click
		' Opens the dialog on the current line colour, and the chosen colour is stored as the
		' button's BackColor.
		ColorDlg.Color = btnLineColor.BackColor
		If ColorDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
			btnLineColor.BackColor = ColorDlg.Color
			Refresh()
		End If
	End Sub

	Private Sub TexUVPreviewForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If e.CloseReason = CloseReason.UserClosing Then
			' Closing by the user only hides the form, so the same instance and its settings can
			' be shown again.
			e.Cancel = True
			Me.Hide()
		End If
	End Sub

	Private Sub cbShowTexture_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbShowTexture.CheckedChanged
		Refresh()
	End Sub

	Private Sub cbShowSelectedOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowSelectedOnly.CheckedChanged
		Refresh()
	End Sub
End Class
