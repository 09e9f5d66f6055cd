Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1 : Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Visual Basic runs the field initializers below, including the GlobalEvents assignment, right
    ''' after MyBase.New and before InitializeComponent. Anything they trigger cannot rely on the
    ''' controls existing yet.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' MyBase.Dispose sits in the Finally block so the form's own handle and controls are still
        ' released if disposing the component list throws.
        Try
            ' components is only disposed when disposing is True, meaning a call from Dispose();
            ' on the finalizer path managed objects must not be touched. It can also be Nothing if
            ' the designer never created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The fields in this region are rewritten by the Windows Forms designer, so hand edits here
    ''' are lost the next time the form is saved in the designer.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOpenU3D As System.Windows.Forms.Button
    Friend WithEvents btnOpenAnim As System.Windows.Forms.Button
    Friend WithEvents tbAnimFile As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOpenData As System.Windows.Forms.Button
    Friend WithEvents tbDataFile As System.Windows.Forms.TextBox
    Friend WithEvents OpenDataDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenAnimDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveOBJDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PanelGL As System.Windows.Forms.Panel
    ''' <summary>
    ''' This is a Windows Forms timer, so Tick is raised on the UI thread and its handler can update
    ''' controls without Invoke. A slow handler also blocks the UI for that long.
    ''' </summary>
    Friend WithEvents FrameTimer As System.Windows.Forms.Timer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOpenTexture As System.Windows.Forms.Button
    Friend WithEvents OpenTexDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents labVertPolyCount As System.Windows.Forms.Label
    Friend WithEvents cbViewTwoSided As System.Windows.Forms.CheckBox
    Friend WithEvents btnNoTexture As System.Windows.Forms.Button
    Friend WithEvents cbViewLines As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This is also a UI-thread timer. Its ticks cannot overlap FrameTimer's; they are queued one
    ''' after the other on the message loop.
    ''' </summary>
    Friend WithEvents SubFrameTimer As System.Windows.Forms.Timer
    Friend WithEvents TexListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents OBJFolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cbViewEffects As System.Windows.Forms.CheckBox
    Friend WithEvents btnEditPoly As System.Windows.Forms.Button
    Friend WithEvents btnSaveU3D As System.Windows.Forms.Button
    Friend WithEvents cbXYZ As System.Windows.Forms.CheckBox
    Friend WithEvents btnBgColor As System.Windows.Forms.Button
    Friend WithEvents ColorDlg As System.Windows.Forms.ColorDialog
    Friend WithEvents cbViewTextures As System.Windows.Forms.CheckBox
    Friend WithEvents btnVertMerge As System.Windows.Forms.Button
    Friend WithEvents MainToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents btnImportOBJ As System.Windows.Forms.Button
    Friend WithEvents btnSaveOBJAll As System.Windows.Forms.Button
    Friend WithEvents btnSaveOBJ As System.Windows.Forms.Button
    Friend WithEvents btnResetCamera As System.Windows.Forms.Button
    Friend WithEvents TextureListContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SelectPolysWithThisTextureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPolyList As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents labFrameCount As System.Windows.Forms.Label
    Friend WithEvents cbSmoothAnim As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nuAnimFPS As System.Windows.Forms.NumericUpDown
    Friend WithEvents labCurFrame As System.Windows.Forms.Label
    Friend WithEvents tbarAnimFrame As System.Windows.Forms.TrackBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbPlayAnim As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnFlipPoly As System.Windows.Forms.Button
    Friend WithEvents btnRemovePoly As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnRemapTextures As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMoveModel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents btnShowUVs As System.Windows.Forms.Button
    Friend WithEvents btnConformUVs As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nuPanAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnPanRight As System.Windows.Forms.Button
    Friend WithEvents btnPanDown As System.Windows.Forms.Button
    Friend WithEvents btnPanLeft As System.Windows.Forms.Button
    Friend WithEvents btnPanUp As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAlignZ As System.Windows.Forms.Button
    Friend WithEvents btnAlignY As System.Windows.Forms.Button
    Friend WithEvents btnAlignX As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnStretch As System.Windows.Forms.Button
    Friend WithEvents nuStretchV As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuStretchU As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnScale As System.Windows.Forms.Button
    Friend WithEvents nuScaleAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnSelectNone As System.Windows.Forms.Button
    Friend WithEvents btnSelectInvert As System.Windows.Forms.Button
    Friend WithEvents btnSelectList As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents btnUvClamp As System.Windows.Forms.Button
    Friend WithEvents btnUvWrap As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFlipV As System.Windows.Forms.Button
    Friend WithEvents btnFlipU As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRotateMinus As System.Windows.Forms.Button
    Friend WithEvents btnRotatePlus As System.Windows.Forms.Button
    Friend WithEvents nuRotate As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnBatchConvertObj As System.Windows.Forms.Button
    Friend WithEvents btnConvertTexture As System.Windows.Forms.Button
    Friend WithEvents btnGouraudToUV As System.Windows.Forms.Button
    Friend WithEvents myGLView As U3Dbinread.GLViewControl

#End Region

    ''' <summary>
    ''' Declaring the field WithEvents makes any method with a Handles clause on GlobalEvents attach
    ''' when the field is assigned. While attached, the shared object keeps a reference back to this
    ''' form.
    ''' </summary>
    Private WithEvents GlobalEvents As GlobalStuff.EventsClass = GlobalStuff.GlobalEvents
    Dim InitialMouseX As Integer
    Dim InitialMouseY As Integer

    Dim PrevMouseX As Integer
    Dim PrevMouseY As Integer

    ''' <summary>
    ''' Starts at None so mouse movement does nothing to the camera until a mode is chosen.
    ''' </summary>
    Dim CameraMoveMode As CameraMovement = CameraMovement.None
    Dim RotationSpeed As Double = 0.3
    Dim MoveSpeed As Double = 1

    Dim lastFrameTime As Integer

    ''' <summary>
    ''' Like openedAnimFile, this is Nothing until assigned, so readers must allow for an empty or
    ''' missing path.
    ''' </summary>
    Dim openedDataFile As String
    Dim openedAnimFile As String

    ''' <summary>
    ''' Starts True to match the cursor being visible when the form opens.
    ''' </summary>
    Dim CursorVisible As Boolean = True

    ' what a drag in the 3D view does: the left button turns the camera, the right one moves it
    Enum CameraMovement
        None
        Rotate
        Move
    End Enum

#Region "Main window"

    ''' <summary>
    ''' The view is made here in code, not by the designer, and assigning it to the WithEvents field
    ''' is what attaches the Handles myGLView.MouseDown, MouseMove and MouseUp methods below.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        myGLView = New GLViewControl()
        myGLView.Dock = DockStyle.Fill
        PanelGL.Controls.Add(myGLView)
        ' One row per slot in slot order, so a row's Index equals its slot number, which
        ' UpdateCounts and the drag-drop and context-menu code rely on. Column 1 holds the polygon
        ' count and column 2 the texture file name.
        For slot As Integer = 0 To NumTexSlots - 1
            TexListView.Items.Add(New ListViewItem(New String() {CStr(slot), "0", ""}))
        Next
        TexListView.ContextMenuStrip = TextureListContextMenu
        ' Pushes the check boxes' current states into the newly made view, since the
        ' CheckedChanged events the designer raised came before the view existed.
        ViewOptions_CheckedChanged(Nothing, Nothing)
        ' Runs last because the OnModelLoaded and UpdateCounts handlers it triggers use the track
        ' bar, the slot rows and the view set up above.
        SetModel(New UnModel.Model())
    End Sub

    ' makes the model the current one, shown in the view, and tells the other windows
    Public Sub SetModel(ByVal model As UnModel.Model)
        ' CurModel is assigned before the event is raised because every handler reads the model
        ' through CurModel, not through an argument.
        CurModel = model
        myGLView.ModelToDraw = model
        GlobalEvents.ModelLoaded()
    End Sub

    Private Sub OnModelLoaded() Handles GlobalEvents.OnModelLoaded
        ' Math.Max keeps the maximum at 0 for a model with no frames instead of -1. For 10 frames
        ' the bar runs 0 to 9.
        tbarAnimFrame.Maximum = Math.Max(0, CurModel.FrameCount - 1)
        labFrameCount.Text = CStr(CurModel.FrameCount)
        tbarAnimFrame.Value = 0
        ' FrameToDraw is also set directly, since setting the bar's Value to 0 when it is already
        ' 0 raises no ValueChanged.
        myGLView.FrameToDraw = 0
        UpdateCounts()
    End Sub

    ' shows the vertex, polygon and slot counts and redraws the view
    Private Sub UpdateCounts() Handles GlobalEvents.OnModelUpdated, GlobalEvents.OnTexturesUpdated, GlobalEvents.OnSelectionUpdated
        labVertPolyCount.Text = CurModel.VertCount & " vertices,  " & CurModel.PolyList.Count & " polygons"
        For Each item As ListViewItem In TexListView.Items
            ' Counts the polygons whose TextureNum equals the row's index. For example, if three
            ' triangles use slot 2, row 2 shows "3". It scans the whole polygon list once per
            ' slot.
            item.SubItems(1).Text = CStr(CurModel.PolyList.Where(Function(tri) tri.TextureNum = item.Index).Count())
        Next
        myGLView.Refresh()
    End Sub

    ' says so and returns True when no polygon is selected
    Private Function NothingSelected() As Boolean
        ' NoPolysSelected does the test; this wrapper only adds the message, so callers can write
        ' a single If ... Then Return.
        If Not NoPolysSelected() Then Return False
        MessageBox.Show("No polygons selected.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Return True
    End Function

#End Region

#Region ".3d and .OBJ files"

    Private Sub btnOpenData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenData.Click
        If OpenDataDialog.ShowDialog() = DialogResult.OK Then tbDataFile.Text = OpenDataDialog.FileName
    End Sub

    Private Sub btnOpenAnim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenAnim.Click
        If OpenAnimDialog.ShowDialog() = DialogResult.OK Then tbAnimFile.Text = OpenAnimDialog.FileName
    End Sub

    Private Sub FileDragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles tbDataFile.DragEnter, tbAnimFile.DragEnter, TexListView.DragEnter
        ' Without setting Effect the drag keeps the None effect and the drop is refused. Only file
        ' drops are accepted, for both file boxes and the texture list.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub FileBox_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles tbDataFile.DragDrop, tbAnimFile.DragDrop
        ' When several files are dropped, only the first path is used.
        CType(sender, TextBox).Text = CType(e.Data.GetData(DataFormats.FileDrop), String())(0)
    End Sub

    ' says so and returns False when a file box is empty
    Private Function FilesChosen() As Boolean
        ' Only checks that the boxes are non-empty; whether the files exist or can be read is left
        ' to the model's load and save.
        If tbDataFile.Text <> "" And tbAnimFile.Text <> "" Then Return True
        MessageBox.Show("Choose both the data file and the animation file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Return False
    End Function

    Private Sub btnOpenU3D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenU3D.Click
        If Not FilesChosen() Then Return
        Dim model As UnModel.Model
        Try
            ' The model is built into a local first, so a load that throws leaves the current
            ' model, view and remembered file names untouched.
            model = New UnModel.Model(tbDataFile.Text, tbAnimFile.Text)
        Catch ex As Exception
            MessageBox.Show("Can't open the model: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        ' Remembered only after a successful load; SaveOBJFrames uses the data file's name for its
        ' output files.
        openedDataFile = tbDataFile.Text
        openedAnimFile = tbAnimFile.Text
        SetModel(model)
    End Sub

    Private Sub btnSaveU3D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveU3D.Click
        If Not FilesChosen() Then Return
        Try
            ' Writes to whatever paths are in the boxes now, which need not be the files that were
            ' opened.
            CurModel.Save(tbDataFile.Text, tbAnimFile.Text)
        Catch ex As Exception
            MessageBox.Show("Can't save the model: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSaveOBJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveOBJ.Click
        ' Exports only the frame the view is showing.
        If SaveOBJDialog.ShowDialog() = DialogResult.OK Then SaveOBJ(CurModel, SaveOBJDialog.FileName, , myGLView.FrameToDraw)
    End Sub

    Private Sub btnSaveOBJAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveOBJAll.Click
        If OBJFolderDialog.ShowDialog() = DialogResult.OK Then SaveOBJFrames(OBJFolderDialog.SelectedPath)
    End Sub

    ' writes one OBJ a frame, named after the opened data file and the frame number, zero-padded
    ' so that the files sort in frame order
    Public Sub SaveOBJFrames(ByVal folder As String)
        Dim name As String = "frame"
        If Not String.IsNullOrEmpty(openedDataFile) Then name = IO.Path.GetFileNameWithoutExtension(openedDataFile)
        ' The width comes from the highest frame number. For example, 120 frames gives "119", so 3
        ' digits and files like name_007.obj. With 0 frames the loop below does not run.
        Dim digits As Integer = CStr(CurModel.FrameCount - 1).Length
        For f As Integer = 0 To CurModel.FrameCount - 1
            SaveOBJ(CurModel, IO.Path.Combine(folder, name & "_" & CStr(f).PadLeft(digits, "0"c) & ".obj"), , CUInt(f))
        Next
    End Sub

    Private Sub btnImportOBJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportOBJ.Click
        Dim model As UnModel.Model = New ObjImportForm().ShowWindow()
        If model Is Nothing Then Return
        ' An imported model has no data or animation file, so frame exports fall back to the name
        ' "frame".
        openedDataFile = Nothing
        openedAnimFile = Nothing
        SetModel(model)
    End Sub

    Private Sub btnBatchConvertObj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatchConvertObj.Click
        BatchConvertObjForm.ShowDialog(Me)
    End Sub

#End Region

#Region "Texture slots"

    ' the selected slot, or -1 after saying that none is
    Private Function SelectedSlot() As Integer
        If TexListView.SelectedIndices.Count > 0 Then Return TexListView.SelectedIndices(0)
        MessageBox.Show("Select a texture slot first.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Return -1
    End Function

    Public Sub LoadTexture(ByVal slot As Integer, ByVal file As String)
        ' The slot's bitmap object is kept so the code can tell afterwards whether SetTexture
        ' replaced it.
        Dim before As Bitmap = myGLView.BitmapsToDraw(slot)
        myGLView.SetTexture(CByte(slot), file)
        ' If the slot still holds the same bitmap object, the file name is not shown and no event
        ' is raised.
        If myGLView.BitmapsToDraw(slot) Is before Then Return
        TexListView.Items(slot).SubItems(2).Text = IO.Path.GetFileName(file)
        ' Tells other windows and UpdateCounts that a slot's picture changed.
        GlobalEvents.TexturesUpdated()
    End Sub

    Private Sub btnOpenTexture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenTexture.Click
        Dim slot As Integer = SelectedSlot()
        If slot >= 0 AndAlso OpenTexDialog.ShowDialog() = DialogResult.OK Then LoadTexture(slot, OpenTexDialog.FileName)
    End Sub

    Private Sub btnNoTexture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoTexture.Click
        Dim slot As Integer = SelectedSlot()
        If slot < 0 Then Return
        ' The slot row keeps its polygon count; only the file-name column is cleared.
        myGLView.ResetTexture(CByte(slot))
        TexListView.Items(slot).SubItems(2).Text = ""
        GlobalEvents.TexturesUpdated()
    End Sub

    Private Sub TexListView_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles TexListView.DragDrop
        ' The drop event gives screen coordinates, while GetItemAt needs coordinates relative to
        ' the list.
        Dim pos As Point = TexListView.PointToClient(New Point(e.X, e.Y))
        Dim item As ListViewItem = TexListView.GetItemAt(pos.X, pos.Y)
        ' A drop that lands below the last row hits no item and is ignored.
        If item IsNot Nothing Then LoadTexture(item.Index, CType(e.Data.GetData(DataFormats.FileDrop), String())(0))
    End Sub

    Private Sub SelectPolysWithThisTextureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPolysWithThisTextureToolStripMenuItem.Click
        Dim slot As Integer = SelectedSlot()
        If slot < 0 Then Return
        For i As Integer = 0 To CurModel.PolyList.Count - 1
            ' Each polygon's selection is set to whether it uses the slot, so this replaces the
            ' selection rather than adding to it.
            CurModel.SetSelection(CUInt(i), CurModel.PolyList(i).TextureNum = slot)
        Next
        GlobalEvents.SelectionUpdated()
    End Sub

#End Region

#Region "View, mouse and animation"

    Private Sub ViewOptions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbViewTextures.CheckedChanged, cbViewEffects.CheckedChanged, cbViewLines.CheckedChanged, cbViewTwoSided.CheckedChanged, cbXYZ.CheckedChanged
        ' The designer checks some boxes before Load has made the view.
        If myGLView Is Nothing Then Return
        myGLView.ViewTextures = cbViewTextures.Checked
        myGLView.ViewEffects = cbViewEffects.Checked
        myGLView.ViewLines = cbViewLines.Checked
        myGLView.ViewTwoSided = cbViewTwoSided.Checked
        myGLView.ViewAxes = cbXYZ.Checked
        ' Redraws at once so the change shows without waiting for another repaint.
        myGLView.Refresh()
    End Sub

    Private Sub btnBgColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBgColor.Click
        ' The dialog opens on the current colour; Cancel leaves the view as it was.
        ColorDlg.Color = myGLView.ViewBgColor
        If ColorDlg.ShowDialog() <> DialogResult.OK Then Return
        myGLView.ViewBgColor = ColorDlg.Color
        myGLView.Refresh()
    End Sub

    Private Sub btnResetCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetCamera.Click
        myGLView.ResetCamera()
        myGLView.Refresh()
    End Sub

    Private Sub btnPolyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPolyList.Click
        PolyListForm.Show()
    End Sub

    ' the direction the camera looks in, in model space
    Private Function ViewDirection() As UnModel.Vector
        Dim h As Double = myGLView.CameraRotationH * Math.PI / 180
        Dim v As Double = myGLView.CameraRotationV * Math.PI / 180
        ' Angles are in degrees and converted to radians. For example, H 0 and V 0 give (0, 0,
        ' -1), looking down negative Z; H 90 gives (1, 0, 0); a positive V tips the view towards
        ' negative Y.
        Return New UnModel.Vector(CSng(Math.Sin(h) * Math.Cos(v)), CSng(-Math.Sin(v)), CSng(-Math.Cos(h) * Math.Cos(v)))
    End Function

    Private Sub myGLView_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles myGLView.MouseDown
        ' InitialMouse marks where the press began, so MouseUp can tell a click from a drag.
        ' PrevMouse is the last position handled, and the deltas are measured from it.
        InitialMouseX = e.X : InitialMouseY = e.Y
        PrevMouseX = e.X : PrevMouseY = e.Y
        If e.Button = MouseButtons.Left Then CameraMoveMode = CameraMovement.Rotate
        ' Other buttons leave the mode at None, so a middle-button drag does nothing.
        If e.Button = MouseButtons.Right Then CameraMoveMode = CameraMovement.Move
    End Sub

    Private Sub myGLView_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles myGLView.MouseMove
        ' A move event with no actual change is ignored, so a plain click never hides the cursor
        ' and leaves the click test in MouseUp intact.
        If CameraMoveMode = CameraMovement.None Or (e.X = PrevMouseX And e.Y = PrevMouseY) Then Return
        If CursorVisible Then
            Cursor.Hide()
            CursorVisible = False
        End If

        Dim dx As Integer = e.X - PrevMouseX
        Dim dy As Integer = e.Y - PrevMouseY
        If CameraMoveMode = CameraMovement.Rotate Then
            ' RotationSpeed is degrees per pixel. For example, a 10-pixel drag to the right turns
            ' the camera 3 degrees.
            myGLView.CameraRotationH += CSng(dx * RotationSpeed)
            myGLView.CameraRotationV += CSng(dy * RotationSpeed)
        Else
            ' up moves forward along the view, right moves to the right of it
            Dim h As Double = myGLView.CameraRotationH * Math.PI / 180
            Dim sideways As New UnModel.Vector(CSng(Math.Cos(h)), 0, CSng(Math.Sin(h)))
            ' Forward follows the full view direction including its tilt, while sideways stays
            ' level. For example, with H 0, dragging 5 pixels up and 2 to the right moves the
            ' camera by 5 along (0, 0, -1) and 2 along (1, 0, 0).
            myGLView.CameraPosition = myGLView.CameraPosition + ViewDirection() * (-dy * MoveSpeed) + sideways * (dx * MoveSpeed)
        End If
        ' Updated only after a real move, so the next delta counts from the last position that
        ' changed the camera.
        PrevMouseX = e.X : PrevMouseY = e.Y
        myGLView.Refresh()
    End Sub

    Private Sub myGLView_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles myGLView.MouseUp
        If Not CursorVisible Then
            Cursor.Show()
            CursorVisible = True
        End If
        ' a left click that didn't move selects or deselects the polygon under the pointer
        If CameraMoveMode = CameraMovement.Rotate And e.X = InitialMouseX And e.Y = InitialMouseY Then
            Dim poly As UInteger = myGLView.GetPolyUnderPoint(e.Location)
            ' The code treats 0 as no polygon hit and uses poly - 1 as the index into PolyList.
            If poly > 0 Then
                ' Flips just this polygon's state and keeps the rest of the selection as it is.
                CurModel.SetSelection(poly - 1UI, Not CurModel.PolyList(CInt(poly - 1)).IsSelected)
                GlobalEvents.SelectionUpdated()
            End If
        End If
        ' Ends the drag, so later moves without a button held do not move the camera.
        CameraMoveMode = CameraMovement.None
        myGLView.Refresh()
    End Sub

    Private Sub PlayOptions_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPlayAnim.CheckedChanged, cbSmoothAnim.CheckedChanged
        FrameTimer.Enabled = cbPlayAnim.Checked
        ' Smooth playback needs both boxes; the sub-frame timer only blends between the steps
        ' FrameTimer makes.
        SubFrameTimer.Enabled = cbPlayAnim.Checked And cbSmoothAnim.Checked
        ' Resetting the clock makes the first blend start from 0 rather than from an old frame
        ' time.
        lastFrameTime = Environment.TickCount
        ' When blending stops, the view is reset to show the whole current frame instead of
        ' staying partway to the next. The null check covers designer-raised events before Load.
        If Not SubFrameTimer.Enabled And myGLView IsNot Nothing Then
            myGLView.SubFrameToDraw = 0
            myGLView.Refresh()
        End If
    End Sub

    Private Sub nuAnimFPS_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nuAnimFPS.ValueChanged
        ' The Decimal value converts frames per second into a millisecond interval. For example,
        ' 10 fps gives 100 ms and 3 fps gives 333 ms.
        FrameTimer.Interval = CInt(1000 / nuAnimFPS.Value)
    End Sub

    Private Sub FrameTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrameTimer.Tick
        ' Records when this frame began, so SubFrameTimer can measure how far it is towards the
        ' next.
        lastFrameTime = Environment.TickCount
        ' the new frame is drawn as it is, not blended towards the one after it
        myGLView.SubFrameToDraw = 0
        ' Setting the bar's Value raises tbarAnimFrame_ValueChanged, which is what actually moves
        ' the view to the new frame and redraws. Mod wraps the last frame to 0; for example, with
        ' 10 frames, 9 goes to 0. Math.Max avoids Mod 0 for a frameless model.
        tbarAnimFrame.Value = CInt((myGLView.FrameToDraw + 1) Mod Math.Max(1, CurModel.FrameCount))
    End Sub

    Private Sub SubFrameTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubFrameTimer.Tick
        ' Gives the fraction of the frame interval that has passed, capped at 1. For example, a
        ' 100 ms interval with 40 ms elapsed draws 0.4 of the way to the next frame.
        myGLView.SubFrameToDraw = CSng(Math.Min(1, (Environment.TickCount - lastFrameTime) / FrameTimer.Interval))
        myGLView.Refresh()
    End Sub

    Private Sub tbarAnimFrame_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbarAnimFrame.ValueChanged
        ' This is the single place playback and the slider set the frame; it keeps the label and
        ' the view in step with the bar.
        myGLView.FrameToDraw = CUInt(tbarAnimFrame.Value)
        labCurFrame.Text = CStr(tbarAnimFrame.Value)
        myGLView.Refresh()
    End Sub

#End Region

#Region "Edit"

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click, btnSelectNone.Click, btnSelectInvert.Click
        For i As Integer = 0 To CurModel.PolyList.Count - 1
            ' The value set is True for Select All, False for Select None, and the opposite of the
            ' current state for Invert.
            CurModel.SetSelection(CUInt(i), sender Is btnSelectAll Or (sender Is btnSelectInvert And Not CurModel.PolyList(i).IsSelected))
        Next
        GlobalEvents.SelectionUpdated()
    End Sub

    Private Sub btnSelectList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectList.Click
        If NothingSelected() Then Return
        ' written as EditForm's list: each number followed by ", "
        Dim list As String = String.Concat(Enumerable.Range(0, CurModel.PolyList.Count).Where(Function(i) CurModel.PolyList(i).IsSelected).Select(Function(i) i & ", "))
        MessageBox.Show(list, "Selected polygons")
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        For i As Integer = 0 To CurModel.PolyList.Count - 1
            ' The selection is cleared so that only the new triangle ends up selected, ready for
            ' the edit and UV tools.
            CurModel.SetSelection(CUInt(i), False)
        Next
        ' the new triangle uses vertex 0, which a model with nothing opened has yet to get
        If CurModel.VertCount = 0 Then CurModel.AllocVerts(1, 1)
        CurModel.PolyList.Add(New UnModel.Triangle With {.IsSelected = True})
        ' Both events are raised, because the polygon count and the selection both changed.
        GlobalEvents.ModelUpdated()
        GlobalEvents.SelectionUpdated()
    End Sub

    Private Sub btnRemovePoly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemovePoly.Click
        If NothingSelected() Then Return
        ' RemoveAll drops every selected polygon in one pass, so later indices shift down. The
        ' selection event follows because the selected set is now empty.
        CurModel.PolyList.RemoveAll(Function(tri) tri.IsSelected)
        GlobalEvents.ModelUpdated()
        GlobalEvents.SelectionUpdated()
    End Sub

    Private Sub btnFlipPoly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlipPoly.Click
        If NothingSelected() Then Return
        For i As Integer = 0 To CurModel.PolyList.Count - 1
            If CurModel.PolyList(i).IsSelected Then
                ' Swapping the second and third wedges reverses the corner order, which turns the
                ' face to point the other way; wedge 1 stays put.
                Dim second As UnModel.Wedge = CurModel.GetWedge(i, 2)
                CurModel.SetWedge(i, 2, CurModel.GetWedge(i, 3))
                CurModel.SetWedge(i, 3, second)
            End If
        Next
        GlobalEvents.ModelUpdated()
    End Sub

    Private Sub btnEditPoly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditPoly.Click
        EditForm.Show()
    End Sub

    Private Sub btnMoveModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveModel.Click
        MoveModelForm.Show()
    End Sub

    Private Sub btnRemapTextures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemapTextures.Click
        ' The form is modal. Both events are raised only on OK, since a remap can change slot
        ' contents and polygon texture numbers.
        If RemapTexForm.ShowDialog(Me) <> DialogResult.OK Then Return
        GlobalEvents.TexturesUpdated()
        GlobalEvents.ModelUpdated()
    End Sub

    ' points each wedge at the lowest-numbered vertex in the same place in the shown frame; a
    ' wedge whose vertex number is past the model's vertices stays as it is
    Private Sub btnVertMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVertMerge.Click
        Dim frame As UInteger = myGLView.FrameToDraw
        ' Holds, for each vertex number, the lowest-numbered vertex with the same position in the
        ' frame being shown.
        Dim lowest(CurModel.VertCount - 1) As UInteger
        For v As Integer = 0 To CurModel.VertCount - 1
            lowest(v) = v
            ' Searching from 0 up to v finds the first equal position. The search always stops by
            ' w = v, since a vertex equals itself. For example, if vertices 0, 4 and 7 share a
            ' position, lowest(4) and lowest(7) are both 0.
            For w As Integer = 0 To v
                ' Positions must be exactly equal; nearby vertices are not merged, and only the
                ' shown frame is compared.
                If CurModel.GetVert(frame, w) = CurModel.GetVert(frame, v) Then
                    lowest(v) = w
                    Exit For
                End If
            Next
        Next
        For t As Integer = 0 To CurModel.PolyList.Count - 1
            ' Wedges are numbered 1 to 3 here and in the other wedge loops.
            For n As Byte = 1 To 3
                Dim wedge As UnModel.Wedge = CurModel.GetWedge(t, n)
                If wedge.Vert < CurModel.VertCount Then wedge.Vert = lowest(wedge.Vert)
                ' Written back even when unchanged, since GetWedge hands back a copy that has to
                ' be stored with SetWedge.
                CurModel.SetWedge(t, n, wedge)
            Next
        Next
        GlobalEvents.ModelUpdated()
    End Sub

#End Region

#Region "UV maps"

    Private Sub btnShowUVs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowUVs.Click
        TexUVPreviewForm.Show()
    End Sub

    Private Sub btnConvertTexture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvertTexture.Click
        ConvertTextureForm.Show()
    End Sub

    ' gives every wedge of the selected polygons the UV that change works out from the polygon
    ' and the wedge, then tells the other windows; with nothing selected it says so
    Private Sub ChangeSelectedUVs(ByVal change As Func(Of UnModel.Triangle, UnModel.Wedge, UnModel.UV))
        ' Only the selected polygons' three wedges are changed; the shared vertex positions are
        ' left alone.
        If NothingSelected() Then Return
        For t As Integer = 0 To CurModel.PolyList.Count - 1
            Dim tri As UnModel.Triangle = CurModel.PolyList(t)
            If tri.IsSelected Then
                For n As Byte = 1 To 3
                    Dim wedge As UnModel.Wedge = CurModel.GetWedge(t, n)
                    ' change receives the polygon as it was read before its wedges were rewritten.
                    wedge.UV = change(tri, wedge)
                    CurModel.SetWedge(t, n, wedge)
                Next
            End If
        Next
        ' Only ModelUpdated is raised, because the selection itself does not change.
        GlobalEvents.ModelUpdated()
    End Sub

    ' the middle of the bounding box of the selected polygons' UVs
    Private Function SelectedUVCentre() As UnModel.UV
        ' Takes the bounding-box middle, not the average. For example, selected U values 0.2, 0.3
        ' and 0.6 give a centre U of 0.4. DefaultIfEmpty keeps Min and Max from running on an
        ' empty sequence.
        Dim uvs As List(Of UnModel.UV) = CurModel.PolyList.Where(Function(tri) tri.IsSelected).SelectMany(Function(tri) {tri.UV1, tri.UV2, tri.UV3}).DefaultIfEmpty().ToList()
        Return New UnModel.UV((uvs.Min(Function(uv) uv.U) + uvs.Max(Function(uv) uv.U)) / 2, (uvs.Min(Function(uv) uv.V) + uvs.Max(Function(uv) uv.V)) / 2)
    End Function

    ' scales the selected UVs about the middle of their bounding box
    Private Sub ScaleSelectedUVs(ByVal scaleU As Double, ByVal scaleV As Double)
        Dim c As UnModel.UV = SelectedUVCentre()
        ' Each UV moves away from the centre by the scale factor. For example, with centre U 0.4
        ' and scale 2, U 0.6 becomes 0.8; a factor of -1 mirrors about the centre.
        ChangeSelectedUVs(Function(tri, w) New UnModel.UV(CSng(c.U + (w.UV.U - c.U) * scaleU), CSng(c.V + (w.UV.V - c.V) * scaleV)))
    End Sub

    Private Sub btnAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlignX.Click, btnAlignY.Click, btnAlignZ.Click
        ' X maps Y and Z to U and V, Y maps X and Z, Z maps X and Y
        Dim planar As Func(Of UnModel.Vector, PointF) = Function(p) New PointF(p.X, p.Y)
        If sender Is btnAlignX Then planar = Function(p) New PointF(p.Y, p.Z)
        If sender Is btnAlignY Then planar = Function(p) New PointF(p.X, p.Z)
        Dim frame As UInteger = myGLView.FrameToDraw
        ' Every corner of every selected polygon is projected from the frame being shown, so
        ' shared vertices appear more than once, which does not change the min or max.
        Dim points As List(Of PointF) = CurModel.PolyList.Where(Function(tri) tri.IsSelected).SelectMany(Function(tri) {tri.Vert1, tri.Vert2, tri.Vert3}).Select(Function(v) planar(CurModel.GetVert(frame, v))).ToList()
        Dim minU As Single = points.Select(Function(p) p.X).DefaultIfEmpty().Min()
        Dim minV As Single = points.Select(Function(p) p.Y).DefaultIfEmpty().Min()
        ' A single extent is used for both axes so the mapping keeps the shape's proportions. For
        ' example, X from 2 to 6 and Y from 1 to 3 give an extent of 4, so the point (4, 3) maps
        ' to UV (0.5, 0.5) and V only reaches 0.5.
        Dim extent As Single = Math.Max(points.Select(Function(p) p.X).DefaultIfEmpty().Max() - minU, points.Select(Function(p) p.Y).DefaultIfEmpty().Max() - minV)
        ChangeSelectedUVs(Function(tri, w)
                              Dim p As PointF = planar(CurModel.GetVert(frame, w.Vert))
                              ' The wedge's vertex is projected again here rather than looked up
                              ' in points, so each wedge gets the UV of its own vertex.
                              Return New UnModel.UV((p.X - minU) / extent, (p.Y - minV) / extent)
                          End Function)
    End Sub

    Private Sub btnPan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPanLeft.Click, btnPanRight.Click, btnPanUp.Click, btnPanDown.Click
        ' The amount counts in 255ths of the texture. For example, 51 moves by 0.2.
        Dim amount As Single = CSng(nuPanAmount.Value / 255)
        Dim du As Single = If(sender Is btnPanRight, amount, If(sender Is btnPanLeft, -amount, 0))
        ' Up raises V and down lowers it; left and right change U.
        Dim dv As Single = If(sender Is btnPanUp, amount, If(sender Is btnPanDown, -amount, 0))
        ChangeSelectedUVs(Function(tri, w) New UnModel.UV(w.UV.U + du, w.UV.V + dv))
    End Sub

    Private Sub btnScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScale.Click
        ' The same factor for both axes keeps the shape; the stretch button below takes separate
        ' factors.
        ScaleSelectedUVs(nuScaleAmount.Value, nuScaleAmount.Value)
    End Sub

    Private Sub btnStretch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStretch.Click
        ScaleSelectedUVs(nuStretchU.Value, nuStretchV.Value)
    End Sub

    Private Sub btnFlipU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlipU.Click
        ScaleSelectedUVs(-1, 1)
    End Sub

    Private Sub btnFlipV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlipV.Click
        ScaleSelectedUVs(1, -1)
    End Sub

    ' turns the selected UVs about the middle of their bounding box, + counter-clockwise
    Private Sub btnRotate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRotatePlus.Click, btnRotateMinus.Click
        Dim angle As Double = nuRotate.Value * Math.PI / 180
        If sender Is btnRotateMinus Then angle = -angle
        Dim c As UnModel.UV = SelectedUVCentre()
        ' This is a standard 2D rotation about the centre. For example, at +90 degrees a UV one
        ' unit right of the centre ends up one unit above it.
        ChangeSelectedUVs(Function(tri, w) New UnModel.UV(CSng(c.U + (w.UV.U - c.U) * Math.Cos(angle) - (w.UV.V - c.V) * Math.Sin(angle)), _
                                                          CSng(c.V + (w.UV.U - c.U) * Math.Sin(angle) + (w.UV.V - c.V) * Math.Cos(angle))))
    End Sub

    Private Sub btnUvWrap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUvWrap.Click
        ' Each axis is replaced independently with what Frac returns for it.
        ChangeSelectedUVs(Function(tri, w) New UnModel.UV(CSng(Frac(w.UV.U)), CSng(Frac(w.UV.V))))
    End Sub

    Private Sub btnUvClamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUvClamp.Click
        ' Each axis is cut to the range 0 to 1. For example, 1.3 becomes 1 and -0.2 becomes 0.
        ChangeSelectedUVs(Function(tri, w) New UnModel.UV(Math.Max(0, Math.Min(1, w.UV.U)), Math.Max(0, Math.Min(1, w.UV.V))))
    End Sub

    ' each wedge takes the UV that an unselected polygon on the same slot gives its vertex
    Private Sub btnConformUVs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConformUVs.Click
        ChangeSelectedUVs(Function(tri, w)
                              For Each other As UnModel.Triangle In CurModel.PolyList
                                  ' Only unselected polygons on the same texture slot count as a
                                  ' source.
                                  If other.IsSelected Or other.TextureNum <> tri.TextureNum Then Continue For
                                  ' The first matching polygon in list order wins, and within it
                                  ' the first corner that uses the vertex.
                                  If other.Vert1 = w.Vert Then Return other.UV1
                                  If other.Vert2 = w.Vert Then Return other.UV2
                                  If other.Vert3 = w.Vert Then Return other.UV3
                              Next
                              ' With no match the wedge keeps its UV, so a vertex used only by
                              ' selected polygons is left as it is.
                              Return w.UV
                          End Function)
    End Sub

    ' fills GouraudValues with each vertex's shade towards the camera, then gives the selected
    ' wedges that shade as U and V
    Private Sub btnGouraudToUV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGouraudToUV.Click
        If NothingSelected() Then Return
        Dim frame As UInteger = myGLView.FrameToDraw
        Dim normals(CurModel.VertCount - 1) As UnModel.Vector
        For Each tri As UnModel.Triangle In CurModel.PolyList
            Dim a As UnModel.Vector = CurModel.GetVert(frame, tri.Vert1)
            Dim b As UnModel.Vector = CurModel.GetVert(frame, tri.Vert2) - a
            Dim c As UnModel.Vector = CurModel.GetVert(frame, tri.Vert3) - a
            ' This is the cross product of two edges, so its length grows with the triangle's area
            ' and larger faces weigh more in each vertex's sum.
            Dim face As New UnModel.Vector(b.Y * c.Z - b.Z * c.Y, b.Z * c.X - b.X * c.Z, b.X * c.Y - b.Y * c.X)
            For Each v As UInteger In {tri.Vert1, tri.Vert2, tri.Vert3}
                ' Each vertex's normal adds up the faces of every polygon, not only the selected
                ' ones.
                normals(v) = normals(v) + face
            Next
        Next

        ' Shading is measured against the reverse of the view direction, so a face turned straight
        ' at the camera scores highest.
        Dim towardsCamera As UnModel.Vector = ViewDirection() * -1
        ' ReDim replaces the array, so every vertex starts at 0 before it is filled.
        ReDim CurModel.GouraudValues(CurModel.VertCount - 1)
        For v As Integer = 0 To CurModel.VertCount - 1
            Dim n As UnModel.Vector = normals(v)
            Dim length As Double = Math.Sqrt(n.X * n.X + n.Y * n.Y + n.Z * n.Z)
            ' a vertex that no polygon uses has no normal and stays 0
            If length > 0 Then CurModel.GouraudValues(v) = CByte(255 * Math.Max(0, (n.X * towardsCamera.X + n.Y * towardsCamera.Y + n.Z * towardsCamera.Z) / length))
        Next
        ' The same shade goes into U and V, so the UV lies on the diagonal. For example, a shade
        ' of 128 gives about (0.5, 0.5). All vertices get a value but only selected wedges change.
        ChangeSelectedUVs(Function(tri, w) New UnModel.UV(CSng(CurModel.GouraudValues(w.Vert) / 255), CSng(CurModel.GouraudValues(w.Vert) / 255)))
    End Sub

#End Region
End Class
