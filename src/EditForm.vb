''' <summary>
''' Shows and edits the properties of the selected triangles in the shared current model. The
''' model-loaded and selection-updated events, and the form's Load, run UpdateData, which lists the
''' selected indices, merges the selected triangles' type and flag bits into radio buttons and
''' tri-state checkboxes, and copies the texture, color, vertex and UV values of the first selected
''' triangle into numeric fields. Each Apply button writes one group of controls back to every
''' selected triangle, then raises ModelUpdated. The selection buttons change selection through the
''' model and then call SelectionUpdated.
''' </summary>
Public Class EditForm

#Region "Generic"
    ''' <summary>
    ''' Running total of one boolean across the selection: None means no triangle counted yet,
    ''' Enabled or Disabled means every triangle so far agreed, and Half means they differed.
    ''' </summary>
    Enum SpecialBool
        None
        Enabled
        Disabled
        Half
    End Enum

    ''' <summary>
    ''' Shared event object; WithEvents is what lets the Handles clauses below bind to its events.
    ''' </summary>
    Private WithEvents GlobalEvents As GlobalStuff.EventsClass = GlobalStuff.GlobalEvents

    Public Sub OnModelLoaded() Handles GlobalEvents.OnModelLoaded
        UpdateData()
    End Sub

    Public Sub OnPolySelected() Handles GlobalEvents.OnSelectionUpdated
        UpdateData()
    End Sub
#End Region


    Public Sub GetSelectedPolys()
        ' display all selected polys
        Dim sb As New System.Text.StringBuilder

        ' Each selected index is followed by ", ", so selecting triangles 0 and 3 gives "0, 3, ",
        ' and an empty selection gives an empty text box.
        For i As Integer = 0 To GlobalStuff.CurModel.PolyList.Count - 1
            If GlobalStuff.CurModel.PolyList(i).IsSelected Then
                sb.Append(i)
                sb.Append(", ")
            End If
        Next

        tbSelPolys.Text = sb.ToString
    End Sub


    ''' <summary>
    ''' Returns True only when an Enabled or Disabled state matches the boolean; None and Half
    ''' always give False.
    ''' </summary>
    Public Function Eq(ByVal x As SpecialBool, ByVal y As Boolean) As Boolean
        If x = SpecialBool.Enabled And y = True Then
            Return True
        ElseIf x = SpecialBool.Disabled And y = False Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' None matches no branch, so the checkbox keeps whatever state it had before.
    ''' </summary>
    Public Sub Check(ByVal cb As CheckBox, ByVal sb As SpecialBool)
        If sb = SpecialBool.Enabled Then
            cb.CheckState = CheckState.Checked
        End If
        If sb = SpecialBool.Disabled Then
            cb.CheckState = CheckState.Unchecked
        End If
        If sb = SpecialBool.Half Then
            cb.CheckState = CheckState.Indeterminate
        End If
    End Sub

    ''' <summary>
    ''' Folds one triangle's value into the running state. For example, True gives Enabled, a later
    ''' False turns it into Half, and once Half it stays Half whatever follows.
    ''' </summary>
    Public Sub SetB(ByRef sb As SpecialBool, ByVal state As Boolean)
        If sb = SpecialBool.None Then
            If state Then
                sb = SpecialBool.Enabled
            Else
                sb = SpecialBool.Disabled
            End If
        ElseIf sb = SpecialBool.Half Then
            Return
        ElseIf Not Eq(sb, state) Then
            sb = SpecialBool.Half
        End If
    End Sub

    Public Sub GetPolyData()

        Dim first As Boolean = False
        Dim diff As Boolean = False
        ' Set only when the first selected triangle is reached; with no selection it keeps its
        ' default of 0.
        Dim firstType As Byte

        ' All five start at None, the enum's default of 0, so with no selection every checkbox is
        ' left as it was.
        Dim fullbright, nocurvy, envmap, nosmooth, weaptri As SpecialBool
        For i As Integer = 0 To GlobalStuff.CurModel.PolyList.Count - 1
            Dim o As UnModel.Triangle = GlobalStuff.CurModel.PolyList(i)
            If o.IsSelected Then
                ' curr. poly
                Dim currType As Byte = o.PolyType
                ' The low three bits hold the triangle's type, one value from several; the higher
                ' bits are independent flags handled below.
                Dim currTypeStripped As Byte = currType And 7
                If first = False Then
                    ' first time
                    firstType = currTypeStripped
                    first = True
                Else
                    'was first already
                    If Not currTypeStripped = firstType Then
                        diff = True
                    End If
                End If
                ' The masked Byte is widened to Boolean, so any nonzero result counts as True.
                SetB(fullbright, currType And UnModel.PolyFlags.FullBright)
                SetB(nocurvy, currType And UnModel.PolyFlags.NoCurvy)
                SetB(envmap, currType And UnModel.PolyFlags.EnvMap)
                SetB(nosmooth, currType And UnModel.PolyFlags.NoSmooth)
                SetB(weaptri, currType And UnModel.PolyFlags.WeaponTri)
            End If
        Next

        ' Mixed types clear every radio button, so AnyTypeSelected returns False and SetPolyFlags
        ' leaves each triangle's type bits alone.
        If diff Then
            ' deselect all 
            rbTypeNormal.Checked = False
            rbType2sided.Checked = False
            rbTypeTransl.Checked = False
            rbTypeMasked.Checked = False
            rbTypeModul.Checked = False
        Else
            ' A type value that matches no case leaves the radio buttons unchanged.
            Select Case firstType
                Case UnModel.PolyFlags.Normal
                    rbTypeNormal.Checked = True
                Case UnModel.PolyFlags.NTwoSided
                    rbType2sided.Checked = True
                Case UnModel.PolyFlags.Translucent
                    rbTypeTransl.Checked = True
                Case UnModel.PolyFlags.Masked
                    rbTypeMasked.Checked = True
                Case UnModel.PolyFlags.Modulated
                    rbTypeModul.Checked = True
            End Select
        End If

        Check(cbFullBright, fullbright)
        Check(cbNoCurvy, nocurvy)
        Check(cbEnvMap, envmap)
        Check(cbNoSmooth, nosmooth)
        Check(cbWeapTri, weaptri)

        ' Only the first selected triangle's values are shown; the loop returns right after it,
        ' and applying later writes these same values to every selected triangle.
        For i As Integer = 0 To GlobalStuff.CurModel.PolyList.Count - 1
            Dim o As UnModel.Triangle = GlobalStuff.CurModel.PolyList(i)
            If o.IsSelected Then
                ' curr. poly
                ' first tab
                nuTexSlot.Value = o.TextureNum
                nuColor.Value = o.PolyColor
                ' second tab
                nuVert1.Value = o.Vert1
                nuVert2.Value = o.Vert2
                nuVert3.Value = o.Vert3
                nuUV1U.Value = o.UV1.U
                nuUV1V.Value = o.UV1.V
                nuUV2U.Value = o.UV2.U
                nuUV2V.Value = o.UV2.V
                nuUV3U.Value = o.UV3.U
                nuUV3V.Value = o.UV3.V
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' True if the user chose a type, or if one was set when the selection shared a single type.
    ''' </summary>
    Public Function AnyTypeSelected() As Boolean
        Return rbTypeNormal.Checked Or rbType2sided.Checked Or rbTypeTransl.Checked Or rbTypeMasked.Checked Or rbTypeModul.Checked
    End Function

    ''' <summary>
    ''' An indeterminate checkbox matches neither branch, so each triangle keeps its own bit and
    ''' mixed flags survive an apply.
    ''' </summary>
    Public Sub SetFlag(ByRef flags As Byte, ByVal flag As Byte, ByVal cb As CheckBox)
        If cb.CheckState = CheckState.Checked Then
            flags = flags Or flag
        ElseIf cb.CheckState = CheckState.Unchecked Then
            flags = flags And Not flag
        End If
    End Sub

    Public Sub SetPolyFlags()
        For i As Integer = 0 To GlobalStuff.CurModel.PolyList.Count - 1
            Dim o As UnModel.Triangle = GlobalStuff.CurModel.PolyList(i)
            If o.IsSelected Then
                ' curr. poly
                ' first tab
                If AnyTypeSelected() Then
                    ' Clears the old type bits before OR-ing in the chosen one, so the two types
                    ' can't combine into a third value.
                    o.PolyType = o.PolyType And Not 7
                    If rbTypeNormal.Checked Then
                        o.PolyType = o.PolyType Or UnModel.PolyFlags.Normal
                    ElseIf rbType2sided.Checked Then
                        o.PolyType = o.PolyType Or UnModel.PolyFlags.NTwoSided
                    ElseIf rbTypeTransl.Checked Then
                        o.PolyType = o.PolyType Or UnModel.PolyFlags.Translucent
                    ElseIf rbTypeMasked.Checked Then
                        o.PolyType = o.PolyType Or UnModel.PolyFlags.Masked
                    ElseIf rbTypeModul.Checked Then
                        o.PolyType = o.PolyType Or UnModel.PolyFlags.Modulated
                    End If
                End If
                SetFlag(o.PolyType, UnModel.PolyFlags.FullBright, cbFullBright)
                SetFlag(o.PolyType, UnModel.PolyFlags.NoCurvy, cbNoCurvy)
                SetFlag(o.PolyType, UnModel.PolyFlags.EnvMap, cbEnvMap)
                SetFlag(o.PolyType, UnModel.PolyFlags.NoSmooth, cbNoSmooth)
                SetFlag(o.PolyType, UnModel.PolyFlags.WeaponTri, cbWeapTri)

                ' Writes the edited triangle back into slot i so the list holds the new values.
                GlobalStuff.CurModel.PolyList(i) = o
            End If
        Next
    End Sub

    Public Sub SetPolyPositions()
        Dim o As UnModel.Triangle
        For i As Integer = 0 To GlobalStuff.CurModel.PolyList.Count - 1
            If GlobalStuff.CurModel.PolyList(i).IsSelected Then
                o = GlobalStuff.CurModel.PolyList(i)
                ' Convert.ToUInt32 rounds the Decimal and throws OverflowException if it is
                ' negative or too large, so the numeric controls' ranges must stay within these
                ' types.
                o.Vert1 = Convert.ToUInt32(nuVert1.Value)
                o.Vert2 = Convert.ToUInt32(nuVert2.Value)
                o.Vert3 = Convert.ToUInt32(nuVert3.Value)
                o.UV1.U = Convert.ToSingle(nuUV1U.Value)
                o.UV1.V = Convert.ToSingle(nuUV1V.Value)
                o.UV2.U = Convert.ToSingle(nuUV2U.Value)
                o.UV2.V = Convert.ToSingle(nuUV2V.Value)
                o.UV3.U = Convert.ToSingle(nuUV3U.Value)
                o.UV3.V = Convert.ToSingle(nuUV3V.Value)
                ' return
                GlobalStuff.CurModel.PolyList(i) = o
            End If
        Next
    End Sub

    Public Sub SetPolyTexCol()
        Dim o As UnModel.Triangle
        For i As Integer = 0 To GlobalStuff.CurModel.PolyList.Count - 1
            If GlobalStuff.CurModel.PolyList(i).IsSelected Then
                o = GlobalStuff.CurModel.PolyList(i)
                ' Convert.ToByte throws OverflowException above 255 or below 0, so these controls
                ' must stay in that range.
                o.TextureNum = Convert.ToByte(nuTexSlot.Value)
                o.PolyColor = Convert.ToByte(nuColor.Value)
                ' return
                GlobalStuff.CurModel.PolyList(i) = o
            End If
        Next

        ' Raised here, before the click handler raises ModelUpdated.
        GlobalEvents.TexturesUpdated()

    End Sub

    Public Sub SetEnabledStuff(ByVal enabled As Boolean)
        ' Disabling the tab control blocks every edit and Apply button inside it while nothing is
        ' selected.
        TabControl1.Enabled = enabled
    End Sub

    Private Sub btnSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelAll.Click
        For i As Integer = 0 To GlobalStuff.CurModel.PolyList.Count - 1
            ' Selection goes through the model's SetSelection rather than setting IsSelected
            ' directly on the list entry.
            GlobalStuff.CurModel.SetSelection(CUInt(i), True)
        Next
        GlobalEvents.SelectionUpdated()
    End Sub

    Private Sub btnSelNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelNone.Click
        For i As Integer = 0 To GlobalStuff.CurModel.PolyList.Count - 1
            GlobalStuff.CurModel.SetSelection(CUInt(i), False)
        Next
        GlobalEvents.SelectionUpdated()
    End Sub

    Private Sub btnSelInvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelInvert.Click
        For i As Integer = 0 To GlobalStuff.CurModel.PolyList.Count - 1
            ' Each index reads its own current state just before flipping it, so the result
            ' doesn't depend on loop order.
            GlobalStuff.CurModel.SetSelection(CUInt(i), Not GlobalStuff.CurModel.PolyList(i).IsSelected)
        Next
        GlobalEvents.SelectionUpdated()
    End Sub

    ''' <summary>
    ''' Refreshes the index list, then the controls, then enables or disables editing depending on
    ''' whether anything is selected.
    ''' </summary>
    Public Sub UpdateData()
        GetSelectedPolys()
        GetPolyData()
        SetEnabledStuff(Not GlobalStuff.NoPolysSelected())
    End Sub

    Private Sub EditForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateData()
    End Sub

    Private Sub btnApplyFlags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyFlags.Click
        ' Writes the radio buttons and checkboxes to every selected triangle before notifying
        ' listeners that the model changed.
        SetPolyFlags()
        GlobalEvents.ModelUpdated()
    End Sub

    Private Sub btnApplyTexture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyTexture.Click
        SetPolyTexCol()
        GlobalEvents.ModelUpdated()
    End Sub

    Private Sub btnApplyPositions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyPositions.Click
        SetPolyPositions()
        GlobalEvents.ModelUpdated()
    End Sub

End Class
