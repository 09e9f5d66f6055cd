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

End Class
