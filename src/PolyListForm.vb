''' <summary>
''' Fills a list view with one row per polygon of the current model, showing its texture, kind,
''' flags, color, vertex indices, vertex positions at the current frame and UV pairs. The list is
''' rebuilt when the form loads, when the refresh button is clicked and when the global model-loaded
''' event fires. Selection is copied between the list and the model row by row, so row i must stand
''' for polygon i. Pushing the list's selection into the model then raises the global
''' selection-updated event.
''' </summary>
Public Class PolyListForm
	''' <summary>
	''' Используется для обновления списка при изменении текущей модели.
	''' </summary>
	Private WithEvents GlobalEvents As GlobalStuff.EventsClass = GlobalStuff.GlobalEvents
	Public Sub OnModelLoaded() Handles GlobalEvents.OnModelLoaded
		GetData()
	End Sub

	Public Sub GetData()
		' The frame is read once, so every row's vertex positions come from the same frame.
		Dim f As Integer = CurFrame

		lv.BeginUpdate()
		' Clearing before adding keeps each row's index equal to its polygon's index, which both
		' selection buttons depend on.
		lv.Items.Clear()

		For i As Integer = 0 To CurModel.PolyList.Count - 1
			Dim poly As UnModel.Triangle = CurModel.PolyList(i)
			Dim item As ListViewItem = lv.Items.Add(CStr(i))
			' The subitems are added in a fixed order that matches the list view's columns after
			' the index column.
			item.SubItems.Add(CStr(poly.TextureNum))
			item.SubItems.Add(GetKind(poly.PolyType))
			item.SubItems.Add(GetFlags(poly.PolyType))
			item.SubItems.Add(CStr(poly.PolyColor))
			item.SubItems.Add(CStr(poly.Vert1))
			item.SubItems.Add(CStr(poly.Vert2))
			item.SubItems.Add(CStr(poly.Vert3))
			item.SubItems.Add(VectorToString(CurModel.GetVert(CUInt(f), poly.Vert1, 0.0F)))
			item.SubItems.Add(VectorToString(CurModel.GetVert(CUInt(f), poly.Vert2, 0.0F)))
			item.SubItems.Add(VectorToString(CurModel.GetVert(CUInt(f), poly.Vert3, 0.0F)))
			item.SubItems.Add(NumToStr(poly.UV1.U))
			item.SubItems.Add(NumToStr(poly.UV1.V))
			item.SubItems.Add(NumToStr(poly.UV2.U))
			item.SubItems.Add(NumToStr(poly.UV2.V))
			item.SubItems.Add(NumToStr(poly.UV3.U))
			item.SubItems.Add(NumToStr(poly.UV3.V))
		Next i

		lv.EndUpdate()
	End Sub

	Public Function GetKind(ByVal polytype As Byte) As String
		' Only the low three bits hold the kind. For example, 9 masks to 1, and any masked value
		' not listed here gives an empty string.
		polytype = CByte(polytype And 7)
		Select Case polytype
			Case UnModel.PolyFlags.Normal : Return ""
			Case UnModel.PolyFlags.NTwoSided : Return "two sided"
			Case UnModel.PolyFlags.Translucent : Return "translucent"
			Case UnModel.PolyFlags.Masked : Return "masked"
			Case UnModel.PolyFlags.Modulated : Return "modulated"
			Case Else : Return ""
		End Select
	End Function

	Public Function GetFlags(ByVal polytype As Byte) As String
		Dim flags As String = ""
		' Each flag is tested on its own, so several can appear together. For example, EnvMap with
		' NoSmooth gives "enviro nosmooth" once the trailing space is trimmed.
		If (polytype And UnModel.PolyFlags.EnvMap) <> 0 Then flags &= "enviro "
		If (polytype And UnModel.PolyFlags.FullBright) <> 0 Then flags &= "fullbright "
		If (polytype And UnModel.PolyFlags.NoCurvy) <> 0 Then flags &= "nocurvy "
		If (polytype And UnModel.PolyFlags.NoSmooth) <> 0 Then flags &= "nosmooth "
		If (polytype And UnModel.PolyFlags.WeaponTri) <> 0 Then flags &= "weapon "
		If flags.Length > 0 Then flags = flags.Trim(" "c)
		Return flags
	End Function

	Public Function VectorToString(ByVal p As UnModel.Vector) As String
		Return NumToStr(p.X) & ", " & NumToStr(p.Y) & ", " & NumToStr(p.Z)
	End Function

	Private Sub PolyListForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		GetData()
	End Sub

	Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
		GetData()
	End Sub

	Private Sub btnGetSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSelection.Click
		lv.BeginUpdate()
		For i As Integer = 0 To CurModel.PolyList.Count - 1
			' Rows are indexed by polygon number, so the list must have been filled from the
			' current model.
			lv.Items(i).Selected = CurModel.PolyList(i).IsSelected
		Next
		lv.EndUpdate()
	End Sub

	Private Sub btnSetSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetSelection.Click
		For i As Integer = 0 To CurModel.PolyList.Count - 1
			' Every polygon is written, so unselected rows clear the model's selection.
			CurModel.SetSelection(CUInt(i), lv.Items(i).Selected)
		Next
		GlobalEvents.SelectionUpdated()
	End Sub

End Class
