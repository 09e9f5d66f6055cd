Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSaveU3D = New System.Windows.Forms.Button()
        Me.labVertPolyCount = New System.Windows.Forms.Label()
        Me.btnOpenU3D = New System.Windows.Forms.Button()
        Me.btnOpenAnim = New System.Windows.Forms.Button()
        Me.tbAnimFile = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOpenData = New System.Windows.Forms.Button()
        Me.tbDataFile = New System.Windows.Forms.TextBox()
        Me.btnVertMerge = New System.Windows.Forms.Button()
        Me.OpenDataDialog = New System.Windows.Forms.OpenFileDialog()
        Me.OpenAnimDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveOBJDialog = New System.Windows.Forms.SaveFileDialog()
        Me.PanelGL = New System.Windows.Forms.Panel()
        Me.cbViewTextures = New System.Windows.Forms.CheckBox()
        Me.btnBgColor = New System.Windows.Forms.Button()
        Me.cbXYZ = New System.Windows.Forms.CheckBox()
        Me.cbViewEffects = New System.Windows.Forms.CheckBox()
        Me.cbViewLines = New System.Windows.Forms.CheckBox()
        Me.cbViewTwoSided = New System.Windows.Forms.CheckBox()
        Me.FrameTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TexListView = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnNoTexture = New System.Windows.Forms.Button()
        Me.btnOpenTexture = New System.Windows.Forms.Button()
        Me.OpenTexDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SubFrameTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OBJFolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnEditPoly = New System.Windows.Forms.Button()
        Me.ColorDlg = New System.Windows.Forms.ColorDialog()
        Me.MainToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbSmoothAnim = New System.Windows.Forms.CheckBox()
        Me.btnMoveModel = New System.Windows.Forms.Button()
        Me.btnRemapTextures = New System.Windows.Forms.Button()
        Me.btnConformUVs = New System.Windows.Forms.Button()
        Me.btnSelectList = New System.Windows.Forms.Button()
        Me.btnUvWrap = New System.Windows.Forms.Button()
        Me.btnUvClamp = New System.Windows.Forms.Button()
        Me.nuRotate = New System.Windows.Forms.NumericUpDown()
        Me.btnConvertTexture = New System.Windows.Forms.Button()
        Me.btnSaveOBJAll = New System.Windows.Forms.Button()
        Me.btnSaveOBJ = New System.Windows.Forms.Button()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.btnBatchConvertObj = New System.Windows.Forms.Button()
        Me.btnImportOBJ = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnPolyList = New System.Windows.Forms.Button()
        Me.btnResetCamera = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.labFrameCount = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nuAnimFPS = New System.Windows.Forms.NumericUpDown()
        Me.labCurFrame = New System.Windows.Forms.Label()
        Me.tbarAnimFrame = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbPlayAnim = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnSelectNone = New System.Windows.Forms.Button()
        Me.btnSelectInvert = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemovePoly = New System.Windows.Forms.Button()
        Me.btnFlipPoly = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.btnFlipV = New System.Windows.Forms.Button()
        Me.btnFlipU = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.btnRotateMinus = New System.Windows.Forms.Button()
        Me.btnRotatePlus = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnStretch = New System.Windows.Forms.Button()
        Me.nuStretchV = New System.Windows.Forms.NumericUpDown()
        Me.nuStretchU = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnScale = New System.Windows.Forms.Button()
        Me.nuScaleAmount = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nuPanAmount = New System.Windows.Forms.NumericUpDown()
        Me.btnPanRight = New System.Windows.Forms.Button()
        Me.btnPanDown = New System.Windows.Forms.Button()
        Me.btnPanLeft = New System.Windows.Forms.Button()
        Me.btnPanUp = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnAlignZ = New System.Windows.Forms.Button()
        Me.btnAlignY = New System.Windows.Forms.Button()
        Me.btnAlignX = New System.Windows.Forms.Button()
        Me.btnShowUVs = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextureListContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectPolysWithThisTextureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGouraudToUV = New System.Windows.Forms.Button()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nuRotate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.nuAnimFPS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarAnimFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.nuStretchV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuStretchU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.nuScaleAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nuPanAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TextureListContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Aniv:"
        '
        'btnSaveU3D
        '
        Me.btnSaveU3D.Location = New System.Drawing.Point(73, 49)
        Me.btnSaveU3D.Name = "btnSaveU3D"
        Me.btnSaveU3D.Size = New System.Drawing.Size(62, 23)
        Me.btnSaveU3D.TabIndex = 8
        Me.btnSaveU3D.Text = "Save"
        Me.btnSaveU3D.UseVisualStyleBackColor = True
        '
        'labVertPolyCount
        '
        Me.labVertPolyCount.AutoSize = True
        Me.labVertPolyCount.Location = New System.Drawing.Point(141, 54)
        Me.labVertPolyCount.Name = "labVertPolyCount"
        Me.labVertPolyCount.Size = New System.Drawing.Size(113, 13)
        Me.labVertPolyCount.TabIndex = 7
        Me.labVertPolyCount.Text = "0 vertices,  0 polygons"
        '
        'btnOpenU3D
        '
        Me.btnOpenU3D.Location = New System.Drawing.Point(5, 49)
        Me.btnOpenU3D.Name = "btnOpenU3D"
        Me.btnOpenU3D.Size = New System.Drawing.Size(62, 23)
        Me.btnOpenU3D.TabIndex = 6
        Me.btnOpenU3D.Text = "Open"
        Me.btnOpenU3D.UseVisualStyleBackColor = True
        '
        'btnOpenAnim
        '
        Me.btnOpenAnim.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenAnim.Location = New System.Drawing.Point(651, 3)
        Me.btnOpenAnim.Name = "btnOpenAnim"
        Me.btnOpenAnim.Size = New System.Drawing.Size(26, 20)
        Me.btnOpenAnim.TabIndex = 5
        Me.btnOpenAnim.Text = "..."
        Me.btnOpenAnim.UseVisualStyleBackColor = True
        '
        'tbAnimFile
        '
        Me.tbAnimFile.AllowDrop = True
        Me.tbAnimFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbAnimFile.Location = New System.Drawing.Point(42, 3)
        Me.tbAnimFile.Name = "tbAnimFile"
        Me.tbAnimFile.Size = New System.Drawing.Size(607, 20)
        Me.tbAnimFile.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Data:"
        '
        'btnOpenData
        '
        Me.btnOpenData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenData.Location = New System.Drawing.Point(651, 25)
        Me.btnOpenData.Name = "btnOpenData"
        Me.btnOpenData.Size = New System.Drawing.Size(26, 20)
        Me.btnOpenData.TabIndex = 2
        Me.btnOpenData.Text = "..."
        Me.btnOpenData.UseVisualStyleBackColor = True
        '
        'tbDataFile
        '
        Me.tbDataFile.AllowDrop = True
        Me.tbDataFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDataFile.Location = New System.Drawing.Point(42, 25)
        Me.tbDataFile.Name = "tbDataFile"
        Me.tbDataFile.Size = New System.Drawing.Size(607, 20)
        Me.tbDataFile.TabIndex = 1
        '
        'btnVertMerge
        '
        Me.btnVertMerge.Location = New System.Drawing.Point(248, 6)
        Me.btnVertMerge.Name = "btnVertMerge"
        Me.btnVertMerge.Size = New System.Drawing.Size(87, 23)
        Me.btnVertMerge.TabIndex = 9
        Me.btnVertMerge.Text = "Fix seams"
        Me.MainToolTip.SetToolTip(Me.btnVertMerge, "Fix normal calculation problems caused by two vertices in the same position but w" & _
        "ith different number. Current frame will be used.")
        Me.btnVertMerge.UseVisualStyleBackColor = True
        '
        'OpenDataDialog
        '
        Me.OpenDataDialog.CheckFileExists = False
        Me.OpenDataDialog.CheckPathExists = False
        Me.OpenDataDialog.Filter = "Data file|*_d.3d|All files|*.*"
        '
        'OpenAnimDialog
        '
        Me.OpenAnimDialog.CheckFileExists = False
        Me.OpenAnimDialog.CheckPathExists = False
        Me.OpenAnimDialog.Filter = "Animation file|*_a.3d|All files|*.*"
        '
        'SaveOBJDialog
        '
        Me.SaveOBJDialog.Filter = "Wavefront OBJ|*.obj|All files|*.*"
        '
        'PanelGL
        '
        Me.PanelGL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelGL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGL.Location = New System.Drawing.Point(0, 0)
        Me.PanelGL.Name = "PanelGL"
        Me.PanelGL.Size = New System.Drawing.Size(507, 356)
        Me.PanelGL.TabIndex = 4
        '
        'cbViewTextures
        '
        Me.cbViewTextures.AutoSize = True
        Me.cbViewTextures.Checked = True
        Me.cbViewTextures.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbViewTextures.Location = New System.Drawing.Point(100, 52)
        Me.cbViewTextures.Name = "cbViewTextures"
        Me.cbViewTextures.Size = New System.Drawing.Size(67, 17)
        Me.cbViewTextures.TabIndex = 17
        Me.cbViewTextures.Text = "Textures"
        Me.MainToolTip.SetToolTip(Me.cbViewTextures, "Render with textures")
        Me.cbViewTextures.UseVisualStyleBackColor = True
        '
        'btnBgColor
        '
        Me.btnBgColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnBgColor.ForeColor = System.Drawing.Color.White
        Me.btnBgColor.Location = New System.Drawing.Point(3, 29)
        Me.btnBgColor.Name = "btnBgColor"
        Me.btnBgColor.Size = New System.Drawing.Size(84, 23)
        Me.btnBgColor.TabIndex = 16
        Me.btnBgColor.Text = "BG color"
        Me.MainToolTip.SetToolTip(Me.btnBgColor, "Change background color")
        Me.btnBgColor.UseVisualStyleBackColor = False
        '
        'cbXYZ
        '
        Me.cbXYZ.AutoSize = True
        Me.cbXYZ.Checked = True
        Me.cbXYZ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbXYZ.Location = New System.Drawing.Point(181, 29)
        Me.cbXYZ.Name = "cbXYZ"
        Me.cbXYZ.Size = New System.Drawing.Size(49, 17)
        Me.cbXYZ.TabIndex = 15
        Me.cbXYZ.Text = "Axes"
        Me.MainToolTip.SetToolTip(Me.cbXYZ, "Show X, Y, Z axes, range -128..+128")
        Me.cbXYZ.UseVisualStyleBackColor = True
        '
        'cbViewEffects
        '
        Me.cbViewEffects.AutoSize = True
        Me.cbViewEffects.Checked = True
        Me.cbViewEffects.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbViewEffects.Location = New System.Drawing.Point(181, 6)
        Me.cbViewEffects.Name = "cbViewEffects"
        Me.cbViewEffects.Size = New System.Drawing.Size(59, 17)
        Me.cbViewEffects.TabIndex = 13
        Me.cbViewEffects.Text = "Effects"
        Me.MainToolTip.SetToolTip(Me.cbViewEffects, "Render transparency effects")
        Me.cbViewEffects.UseVisualStyleBackColor = True
        '
        'cbViewLines
        '
        Me.cbViewLines.AutoSize = True
        Me.cbViewLines.Location = New System.Drawing.Point(100, 29)
        Me.cbViewLines.Name = "cbViewLines"
        Me.cbViewLines.Size = New System.Drawing.Size(74, 17)
        Me.cbViewLines.TabIndex = 11
        Me.cbViewLines.Text = "Wireframe"
        Me.MainToolTip.SetToolTip(Me.cbViewLines, "Render as wireframe")
        Me.cbViewLines.UseVisualStyleBackColor = True
        '
        'cbViewTwoSided
        '
        Me.cbViewTwoSided.AutoSize = True
        Me.cbViewTwoSided.Location = New System.Drawing.Point(100, 6)
        Me.cbViewTwoSided.Name = "cbViewTwoSided"
        Me.cbViewTwoSided.Size = New System.Drawing.Size(75, 17)
        Me.cbViewTwoSided.TabIndex = 10
        Me.cbViewTwoSided.Text = "Two sided"
        Me.MainToolTip.SetToolTip(Me.cbViewTwoSided, "Draw all polygons as two sided")
        Me.cbViewTwoSided.UseVisualStyleBackColor = True
        '
        'FrameTimer
        '
        Me.FrameTimer.Interval = 50
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TexListView)
        Me.GroupBox4.Controls.Add(Me.btnNoTexture)
        Me.GroupBox4.Controls.Add(Me.btnOpenTexture)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(179, 350)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Textures"
        '
        'TexListView
        '
        Me.TexListView.AllowDrop = True
        Me.TexListView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TexListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.TexListView.FullRowSelect = True
        Me.TexListView.GridLines = True
        Me.TexListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.TexListView.HideSelection = False
        Me.TexListView.Location = New System.Drawing.Point(2, 43)
        Me.TexListView.MultiSelect = False
        Me.TexListView.Name = "TexListView"
        Me.TexListView.Size = New System.Drawing.Size(175, 304)
        Me.TexListView.TabIndex = 4
        Me.TexListView.UseCompatibleStateImageBehavior = False
        Me.TexListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "#"
        Me.ColumnHeader1.Width = 21
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Polys"
        Me.ColumnHeader2.Width = 40
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Image file"
        Me.ColumnHeader3.Width = 110
        '
        'btnNoTexture
        '
        Me.btnNoTexture.Location = New System.Drawing.Point(73, 17)
        Me.btnNoTexture.Name = "btnNoTexture"
        Me.btnNoTexture.Size = New System.Drawing.Size(67, 23)
        Me.btnNoTexture.TabIndex = 3
        Me.btnNoTexture.Text = "Unload"
        Me.MainToolTip.SetToolTip(Me.btnNoTexture, "Unload texture from selected slot")
        Me.btnNoTexture.UseVisualStyleBackColor = True
        '
        'btnOpenTexture
        '
        Me.btnOpenTexture.Location = New System.Drawing.Point(5, 17)
        Me.btnOpenTexture.Name = "btnOpenTexture"
        Me.btnOpenTexture.Size = New System.Drawing.Size(68, 23)
        Me.btnOpenTexture.TabIndex = 2
        Me.btnOpenTexture.Text = "Load..."
        Me.MainToolTip.SetToolTip(Me.btnOpenTexture, "Load texture into the selected slot. You can also drag&drop an image file.")
        Me.btnOpenTexture.UseVisualStyleBackColor = True
        '
        'OpenTexDialog
        '
        Me.OpenTexDialog.Filter = resources.GetString("OpenTexDialog.Filter")
        '
        'SubFrameTimer
        '
        Me.SubFrameTimer.Interval = 20
        '
        'OBJFolderDialog
        '
        Me.OBJFolderDialog.Description = "Select folder to save all frames."
        '
        'btnEditPoly
        '
        Me.btnEditPoly.Location = New System.Drawing.Point(151, 6)
        Me.btnEditPoly.Name = "btnEditPoly"
        Me.btnEditPoly.Size = New System.Drawing.Size(94, 23)
        Me.btnEditPoly.TabIndex = 8
        Me.btnEditPoly.Text = "Edit polys"
        Me.MainToolTip.SetToolTip(Me.btnEditPoly, "Edit polygon flags, texture number, etc.")
        Me.btnEditPoly.UseVisualStyleBackColor = True
        '
        'ColorDlg
        '
        Me.ColorDlg.Color = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'MainToolTip
        '
        Me.MainToolTip.AutoPopDelay = 30000
        Me.MainToolTip.InitialDelay = 500
        Me.MainToolTip.ReshowDelay = 100
        '
        'cbSmoothAnim
        '
        Me.cbSmoothAnim.AutoSize = True
        Me.cbSmoothAnim.Checked = True
        Me.cbSmoothAnim.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSmoothAnim.Location = New System.Drawing.Point(235, 51)
        Me.cbSmoothAnim.Name = "cbSmoothAnim"
        Me.cbSmoothAnim.Size = New System.Drawing.Size(110, 17)
        Me.cbSmoothAnim.TabIndex = 13
        Me.cbSmoothAnim.Text = "Smooth animation"
        Me.MainToolTip.SetToolTip(Me.cbSmoothAnim, "Interpolate between animation frames")
        Me.cbSmoothAnim.UseVisualStyleBackColor = True
        '
        'btnMoveModel
        '
        Me.btnMoveModel.Location = New System.Drawing.Point(248, 31)
        Me.btnMoveModel.Name = "btnMoveModel"
        Me.btnMoveModel.Size = New System.Drawing.Size(87, 23)
        Me.btnMoveModel.TabIndex = 18
        Me.btnMoveModel.Text = "Move model"
        Me.MainToolTip.SetToolTip(Me.btnMoveModel, "Move the mesh in the current frame around")
        Me.btnMoveModel.UseVisualStyleBackColor = True
        '
        'btnRemapTextures
        '
        Me.btnRemapTextures.Location = New System.Drawing.Point(151, 31)
        Me.btnRemapTextures.Name = "btnRemapTextures"
        Me.btnRemapTextures.Size = New System.Drawing.Size(94, 23)
        Me.btnRemapTextures.TabIndex = 17
        Me.btnRemapTextures.Text = "Remap textures"
        Me.MainToolTip.SetToolTip(Me.btnRemapTextures, "Quickly reorder texture slots")
        Me.btnRemapTextures.UseVisualStyleBackColor = True
        '
        'btnConformUVs
        '
        Me.btnConformUVs.Location = New System.Drawing.Point(6, 30)
        Me.btnConformUVs.Name = "btnConformUVs"
        Me.btnConformUVs.Size = New System.Drawing.Size(88, 23)
        Me.btnConformUVs.TabIndex = 18
        Me.btnConformUVs.Text = "Conform UVs"
        Me.MainToolTip.SetToolTip(Me.btnConformUVs, "Change UV of selected polygons to match with the polygons around them.")
        Me.btnConformUVs.UseVisualStyleBackColor = True
        '
        'btnSelectList
        '
        Me.btnSelectList.Location = New System.Drawing.Point(73, 44)
        Me.btnSelectList.Name = "btnSelectList"
        Me.btnSelectList.Size = New System.Drawing.Size(60, 23)
        Me.btnSelectList.TabIndex = 16
        Me.btnSelectList.Text = "Show list"
        Me.MainToolTip.SetToolTip(Me.btnSelectList, "Show list of selected polys")
        Me.btnSelectList.UseVisualStyleBackColor = True
        '
        'btnUvWrap
        '
        Me.btnUvWrap.Location = New System.Drawing.Point(6, 16)
        Me.btnUvWrap.Name = "btnUvWrap"
        Me.btnUvWrap.Size = New System.Drawing.Size(61, 23)
        Me.btnUvWrap.TabIndex = 0
        Me.btnUvWrap.Text = "Wrap"
        Me.MainToolTip.SetToolTip(Me.btnUvWrap, "Fix out of range UVs by wrapping them around")
        Me.btnUvWrap.UseVisualStyleBackColor = True
        '
        'btnUvClamp
        '
        Me.btnUvClamp.Location = New System.Drawing.Point(6, 40)
        Me.btnUvClamp.Name = "btnUvClamp"
        Me.btnUvClamp.Size = New System.Drawing.Size(61, 23)
        Me.btnUvClamp.TabIndex = 0
        Me.btnUvClamp.Text = "Clamp"
        Me.MainToolTip.SetToolTip(Me.btnUvClamp, "Fix out of range UVs by clamping them to nearest edge")
        Me.btnUvClamp.UseVisualStyleBackColor = True
        '
        'nuRotate
        '
        Me.nuRotate.DecimalPlaces = 6
        Me.nuRotate.Location = New System.Drawing.Point(7, 16)
        Me.nuRotate.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nuRotate.Name = "nuRotate"
        Me.nuRotate.Size = New System.Drawing.Size(46, 20)
        Me.nuRotate.TabIndex = 0
        Me.MainToolTip.SetToolTip(Me.nuRotate, "Angle in degrees")
        Me.nuRotate.Value = New Decimal(New Integer() {45, 0, 0, 0})
        '
        'btnConvertTexture
        '
        Me.btnConvertTexture.Location = New System.Drawing.Point(6, 55)
        Me.btnConvertTexture.Name = "btnConvertTexture"
        Me.btnConvertTexture.Size = New System.Drawing.Size(88, 23)
        Me.btnConvertTexture.TabIndex = 26
        Me.btnConvertTexture.Text = "Convert texture"
        Me.MainToolTip.SetToolTip(Me.btnConvertTexture, "Convert a texture from one UV map to another")
        Me.btnConvertTexture.UseVisualStyleBackColor = True
        '
        'btnSaveOBJAll
        '
        Me.btnSaveOBJAll.Location = New System.Drawing.Point(168, 35)
        Me.btnSaveOBJAll.Name = "btnSaveOBJAll"
        Me.btnSaveOBJAll.Size = New System.Drawing.Size(129, 23)
        Me.btnSaveOBJAll.TabIndex = 4
        Me.btnSaveOBJAll.Text = "Save all frames"
        Me.btnSaveOBJAll.UseVisualStyleBackColor = True
        '
        'btnSaveOBJ
        '
        Me.btnSaveOBJ.Location = New System.Drawing.Point(168, 6)
        Me.btnSaveOBJ.Name = "btnSaveOBJ"
        Me.btnSaveOBJ.Size = New System.Drawing.Size(129, 23)
        Me.btnSaveOBJ.TabIndex = 2
        Me.btnSaveOBJ.Text = "Save current frame"
        Me.btnSaveOBJ.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(-1, 111)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox4)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.PanelGL)
        Me.SplitContainer2.Size = New System.Drawing.Size(696, 356)
        Me.SplitContainer2.SplitterDistance = 185
        Me.SplitContainer2.TabIndex = 11
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(2, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(689, 108)
        Me.TabControl1.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnSaveU3D)
        Me.TabPage1.Controls.Add(Me.labVertPolyCount)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.btnOpenU3D)
        Me.TabPage1.Controls.Add(Me.tbDataFile)
        Me.TabPage1.Controls.Add(Me.btnOpenAnim)
        Me.TabPage1.Controls.Add(Me.btnOpenData)
        Me.TabPage1.Controls.Add(Me.tbAnimFile)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(681, 82)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ".3d files"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btnBatchConvertObj)
        Me.TabPage5.Controls.Add(Me.btnSaveOBJAll)
        Me.TabPage5.Controls.Add(Me.btnImportOBJ)
        Me.TabPage5.Controls.Add(Me.btnSaveOBJ)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(681, 82)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = ".OBJ files"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btnBatchConvertObj
        '
        Me.btnBatchConvertObj.Location = New System.Drawing.Point(87, 6)
        Me.btnBatchConvertObj.Name = "btnBatchConvertObj"
        Me.btnBatchConvertObj.Size = New System.Drawing.Size(75, 52)
        Me.btnBatchConvertObj.TabIndex = 5
        Me.btnBatchConvertObj.Text = "Batch convert .OBJ to .3D"
        Me.btnBatchConvertObj.UseVisualStyleBackColor = True
        '
        'btnImportOBJ
        '
        Me.btnImportOBJ.Location = New System.Drawing.Point(6, 6)
        Me.btnImportOBJ.Name = "btnImportOBJ"
        Me.btnImportOBJ.Size = New System.Drawing.Size(75, 52)
        Me.btnImportOBJ.TabIndex = 0
        Me.btnImportOBJ.Text = "Import..."
        Me.btnImportOBJ.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnPolyList)
        Me.TabPage2.Controls.Add(Me.btnResetCamera)
        Me.TabPage2.Controls.Add(Me.btnBgColor)
        Me.TabPage2.Controls.Add(Me.cbViewTextures)
        Me.TabPage2.Controls.Add(Me.cbViewTwoSided)
        Me.TabPage2.Controls.Add(Me.cbViewLines)
        Me.TabPage2.Controls.Add(Me.cbXYZ)
        Me.TabPage2.Controls.Add(Me.cbViewEffects)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(681, 82)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "View"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnPolyList
        '
        Me.btnPolyList.Location = New System.Drawing.Point(3, 56)
        Me.btnPolyList.Name = "btnPolyList"
        Me.btnPolyList.Size = New System.Drawing.Size(84, 23)
        Me.btnPolyList.TabIndex = 19
        Me.btnPolyList.Text = "Polygon list"
        Me.btnPolyList.UseVisualStyleBackColor = True
        '
        'btnResetCamera
        '
        Me.btnResetCamera.Location = New System.Drawing.Point(3, 3)
        Me.btnResetCamera.Name = "btnResetCamera"
        Me.btnResetCamera.Size = New System.Drawing.Size(84, 23)
        Me.btnResetCamera.TabIndex = 18
        Me.btnResetCamera.Text = "Reset camera"
        Me.btnResetCamera.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label3)
        Me.TabPage6.Controls.Add(Me.labFrameCount)
        Me.TabPage6.Controls.Add(Me.cbSmoothAnim)
        Me.TabPage6.Controls.Add(Me.Label5)
        Me.TabPage6.Controls.Add(Me.nuAnimFPS)
        Me.TabPage6.Controls.Add(Me.labCurFrame)
        Me.TabPage6.Controls.Add(Me.tbarAnimFrame)
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.cbPlayAnim)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(681, 82)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Animation"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Frame:"
        '
        'labFrameCount
        '
        Me.labFrameCount.AutoSize = True
        Me.labFrameCount.Location = New System.Drawing.Point(98, 53)
        Me.labFrameCount.Name = "labFrameCount"
        Me.labFrameCount.Size = New System.Drawing.Size(13, 13)
        Me.labFrameCount.TabIndex = 12
        Me.labFrameCount.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(88, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "/"
        '
        'nuAnimFPS
        '
        Me.nuAnimFPS.Location = New System.Drawing.Point(175, 49)
        Me.nuAnimFPS.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nuAnimFPS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nuAnimFPS.Name = "nuAnimFPS"
        Me.nuAnimFPS.Size = New System.Drawing.Size(43, 20)
        Me.nuAnimFPS.TabIndex = 15
        Me.nuAnimFPS.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'labCurFrame
        '
        Me.labCurFrame.AutoSize = True
        Me.labCurFrame.Location = New System.Drawing.Point(48, 53)
        Me.labCurFrame.Name = "labCurFrame"
        Me.labCurFrame.Size = New System.Drawing.Size(13, 13)
        Me.labCurFrame.TabIndex = 9
        Me.labCurFrame.Text = "0"
        '
        'tbarAnimFrame
        '
        Me.tbarAnimFrame.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbarAnimFrame.AutoSize = False
        Me.tbarAnimFrame.BackColor = System.Drawing.SystemColors.Control
        Me.tbarAnimFrame.Location = New System.Drawing.Point(37, 9)
        Me.tbarAnimFrame.Maximum = 0
        Me.tbarAnimFrame.Name = "tbarAnimFrame"
        Me.tbarAnimFrame.Size = New System.Drawing.Size(641, 31)
        Me.tbarAnimFrame.TabIndex = 8
        Me.tbarAnimFrame.TickFrequency = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(146, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "FPS:"
        '
        'cbPlayAnim
        '
        Me.cbPlayAnim.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbPlayAnim.Image = My.Resources.Resources.play
        Me.cbPlayAnim.Location = New System.Drawing.Point(6, 9)
        Me.cbPlayAnim.Name = "cbPlayAnim"
        Me.cbPlayAnim.Size = New System.Drawing.Size(31, 30)
        Me.cbPlayAnim.TabIndex = 10
        Me.cbPlayAnim.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.btnMoveModel)
        Me.TabPage3.Controls.Add(Me.btnRemapTextures)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.btnVertMerge)
        Me.TabPage3.Controls.Add(Me.btnEditPoly)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(681, 82)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Edit"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnSelectList)
        Me.GroupBox7.Controls.Add(Me.btnSelectAll)
        Me.GroupBox7.Controls.Add(Me.btnSelectNone)
        Me.GroupBox7.Controls.Add(Me.btnSelectInvert)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(142, 73)
        Me.GroupBox7.TabIndex = 19
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Select"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(6, 19)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(61, 23)
        Me.btnSelectAll.TabIndex = 15
        Me.btnSelectAll.Text = "All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnSelectNone
        '
        Me.btnSelectNone.Location = New System.Drawing.Point(6, 44)
        Me.btnSelectNone.Name = "btnSelectNone"
        Me.btnSelectNone.Size = New System.Drawing.Size(61, 23)
        Me.btnSelectNone.TabIndex = 15
        Me.btnSelectNone.Text = "None"
        Me.btnSelectNone.UseVisualStyleBackColor = True
        '
        'btnSelectInvert
        '
        Me.btnSelectInvert.Location = New System.Drawing.Point(73, 19)
        Me.btnSelectInvert.Name = "btnSelectInvert"
        Me.btnSelectInvert.Size = New System.Drawing.Size(60, 23)
        Me.btnSelectInvert.TabIndex = 15
        Me.btnSelectInvert.Text = "Invert"
        Me.btnSelectInvert.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.btnRemovePoly)
        Me.GroupBox1.Controls.Add(Me.btnFlipPoly)
        Me.GroupBox1.Location = New System.Drawing.Point(340, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(143, 72)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Polygon"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(73, 19)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(61, 23)
        Me.btnAdd.TabIndex = 16
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnRemovePoly
        '
        Me.btnRemovePoly.Location = New System.Drawing.Point(6, 19)
        Me.btnRemovePoly.Name = "btnRemovePoly"
        Me.btnRemovePoly.Size = New System.Drawing.Size(61, 23)
        Me.btnRemovePoly.TabIndex = 15
        Me.btnRemovePoly.Text = "Remove"
        Me.btnRemovePoly.UseVisualStyleBackColor = True
        '
        'btnFlipPoly
        '
        Me.btnFlipPoly.Location = New System.Drawing.Point(6, 43)
        Me.btnFlipPoly.Name = "btnFlipPoly"
        Me.btnFlipPoly.Size = New System.Drawing.Size(61, 23)
        Me.btnFlipPoly.TabIndex = 15
        Me.btnFlipPoly.Text = "Flip"
        Me.btnFlipPoly.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.btnGouraudToUV)
        Me.TabPage7.Controls.Add(Me.btnConvertTexture)
        Me.TabPage7.Controls.Add(Me.GroupBox10)
        Me.TabPage7.Controls.Add(Me.GroupBox9)
        Me.TabPage7.Controls.Add(Me.GroupBox8)
        Me.TabPage7.Controls.Add(Me.GroupBox6)
        Me.TabPage7.Controls.Add(Me.GroupBox5)
        Me.TabPage7.Controls.Add(Me.GroupBox3)
        Me.TabPage7.Controls.Add(Me.GroupBox2)
        Me.TabPage7.Controls.Add(Me.btnShowUVs)
        Me.TabPage7.Controls.Add(Me.btnConformUVs)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(681, 82)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "UV maps"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.btnFlipV)
        Me.GroupBox10.Controls.Add(Me.btnFlipU)
        Me.GroupBox10.Location = New System.Drawing.Point(616, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(45, 70)
        Me.GroupBox10.TabIndex = 25
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Flip"
        '
        'btnFlipV
        '
        Me.btnFlipV.Location = New System.Drawing.Point(10, 40)
        Me.btnFlipV.Name = "btnFlipV"
        Me.btnFlipV.Size = New System.Drawing.Size(23, 23)
        Me.btnFlipV.TabIndex = 1
        Me.btnFlipV.Text = "V"
        Me.btnFlipV.UseVisualStyleBackColor = True
        '
        'btnFlipU
        '
        Me.btnFlipU.Location = New System.Drawing.Point(10, 16)
        Me.btnFlipU.Name = "btnFlipU"
        Me.btnFlipU.Size = New System.Drawing.Size(23, 23)
        Me.btnFlipU.TabIndex = 0
        Me.btnFlipU.Text = "U"
        Me.btnFlipU.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btnRotateMinus)
        Me.GroupBox9.Controls.Add(Me.btnRotatePlus)
        Me.GroupBox9.Controls.Add(Me.nuRotate)
        Me.GroupBox9.Location = New System.Drawing.Point(557, 6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(60, 70)
        Me.GroupBox9.TabIndex = 24
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Rotate"
        '
        'btnRotateMinus
        '
        Me.btnRotateMinus.Location = New System.Drawing.Point(31, 41)
        Me.btnRotateMinus.Name = "btnRotateMinus"
        Me.btnRotateMinus.Size = New System.Drawing.Size(23, 23)
        Me.btnRotateMinus.TabIndex = 1
        Me.btnRotateMinus.Text = "-"
        Me.btnRotateMinus.UseVisualStyleBackColor = True
        '
        'btnRotatePlus
        '
        Me.btnRotatePlus.Location = New System.Drawing.Point(7, 41)
        Me.btnRotatePlus.Name = "btnRotatePlus"
        Me.btnRotatePlus.Size = New System.Drawing.Size(23, 23)
        Me.btnRotatePlus.TabIndex = 1
        Me.btnRotatePlus.Text = "+"
        Me.btnRotatePlus.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnUvClamp)
        Me.GroupBox8.Controls.Add(Me.btnUvWrap)
        Me.GroupBox8.Location = New System.Drawing.Point(485, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(73, 70)
        Me.GroupBox8.TabIndex = 23
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Normalize"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnStretch)
        Me.GroupBox6.Controls.Add(Me.nuStretchV)
        Me.GroupBox6.Controls.Add(Me.nuStretchU)
        Me.GroupBox6.Location = New System.Drawing.Point(363, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(123, 70)
        Me.GroupBox6.TabIndex = 22
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Stretch"
        '
        'btnStretch
        '
        Me.btnStretch.Location = New System.Drawing.Point(22, 41)
        Me.btnStretch.Name = "btnStretch"
        Me.btnStretch.Size = New System.Drawing.Size(77, 23)
        Me.btnStretch.TabIndex = 1
        Me.btnStretch.Text = "Apply"
        Me.btnStretch.UseVisualStyleBackColor = True
        '
        'nuStretchV
        '
        Me.nuStretchV.DecimalPlaces = 6
        Me.nuStretchV.Location = New System.Drawing.Point(62, 19)
        Me.nuStretchV.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.nuStretchV.Name = "nuStretchV"
        Me.nuStretchV.Size = New System.Drawing.Size(54, 20)
        Me.nuStretchV.TabIndex = 0
        Me.nuStretchV.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nuStretchU
        '
        Me.nuStretchU.DecimalPlaces = 6
        Me.nuStretchU.Location = New System.Drawing.Point(6, 19)
        Me.nuStretchU.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.nuStretchU.Name = "nuStretchU"
        Me.nuStretchU.Size = New System.Drawing.Size(54, 20)
        Me.nuStretchU.TabIndex = 0
        Me.nuStretchU.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnScale)
        Me.GroupBox5.Controls.Add(Me.nuScaleAmount)
        Me.GroupBox5.Location = New System.Drawing.Point(297, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(67, 70)
        Me.GroupBox5.TabIndex = 22
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Scale"
        '
        'btnScale
        '
        Me.btnScale.Location = New System.Drawing.Point(6, 41)
        Me.btnScale.Name = "btnScale"
        Me.btnScale.Size = New System.Drawing.Size(54, 23)
        Me.btnScale.TabIndex = 1
        Me.btnScale.Text = "Apply"
        Me.btnScale.UseVisualStyleBackColor = True
        '
        'nuScaleAmount
        '
        Me.nuScaleAmount.DecimalPlaces = 6
        Me.nuScaleAmount.Location = New System.Drawing.Point(6, 19)
        Me.nuScaleAmount.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.nuScaleAmount.Name = "nuScaleAmount"
        Me.nuScaleAmount.Size = New System.Drawing.Size(54, 20)
        Me.nuScaleAmount.TabIndex = 0
        Me.nuScaleAmount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.nuPanAmount)
        Me.GroupBox3.Controls.Add(Me.btnPanRight)
        Me.GroupBox3.Controls.Add(Me.btnPanDown)
        Me.GroupBox3.Controls.Add(Me.btnPanLeft)
        Me.GroupBox3.Controls.Add(Me.btnPanUp)
        Me.GroupBox3.Location = New System.Drawing.Point(188, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(110, 70)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Pan"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(65, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "/255"
        '
        'nuPanAmount
        '
        Me.nuPanAmount.Location = New System.Drawing.Point(58, 22)
        Me.nuPanAmount.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nuPanAmount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nuPanAmount.Name = "nuPanAmount"
        Me.nuPanAmount.Size = New System.Drawing.Size(46, 20)
        Me.nuPanAmount.TabIndex = 1
        Me.nuPanAmount.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'btnPanRight
        '
        Me.btnPanRight.Location = New System.Drawing.Point(36, 31)
        Me.btnPanRight.Name = "btnPanRight"
        Me.btnPanRight.Size = New System.Drawing.Size(16, 16)
        Me.btnPanRight.TabIndex = 0
        Me.btnPanRight.UseVisualStyleBackColor = True
        '
        'btnPanDown
        '
        Me.btnPanDown.Location = New System.Drawing.Point(21, 46)
        Me.btnPanDown.Name = "btnPanDown"
        Me.btnPanDown.Size = New System.Drawing.Size(16, 16)
        Me.btnPanDown.TabIndex = 0
        Me.btnPanDown.UseVisualStyleBackColor = True
        '
        'btnPanLeft
        '
        Me.btnPanLeft.Location = New System.Drawing.Point(6, 31)
        Me.btnPanLeft.Name = "btnPanLeft"
        Me.btnPanLeft.Size = New System.Drawing.Size(16, 16)
        Me.btnPanLeft.TabIndex = 0
        Me.btnPanLeft.UseVisualStyleBackColor = True
        '
        'btnPanUp
        '
        Me.btnPanUp.Location = New System.Drawing.Point(21, 16)
        Me.btnPanUp.Name = "btnPanUp"
        Me.btnPanUp.Size = New System.Drawing.Size(16, 16)
        Me.btnPanUp.TabIndex = 0
        Me.btnPanUp.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnAlignZ)
        Me.GroupBox2.Controls.Add(Me.btnAlignY)
        Me.GroupBox2.Controls.Add(Me.btnAlignX)
        Me.GroupBox2.Location = New System.Drawing.Point(100, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(89, 52)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Align"
        '
        'btnAlignZ
        '
        Me.btnAlignZ.Location = New System.Drawing.Point(58, 19)
        Me.btnAlignZ.Name = "btnAlignZ"
        Me.btnAlignZ.Size = New System.Drawing.Size(25, 23)
        Me.btnAlignZ.TabIndex = 0
        Me.btnAlignZ.Text = "Z"
        Me.btnAlignZ.UseVisualStyleBackColor = True
        '
        'btnAlignY
        '
        Me.btnAlignY.Location = New System.Drawing.Point(32, 19)
        Me.btnAlignY.Name = "btnAlignY"
        Me.btnAlignY.Size = New System.Drawing.Size(25, 23)
        Me.btnAlignY.TabIndex = 0
        Me.btnAlignY.Text = "Y"
        Me.btnAlignY.UseVisualStyleBackColor = True
        '
        'btnAlignX
        '
        Me.btnAlignX.Location = New System.Drawing.Point(6, 19)
        Me.btnAlignX.Name = "btnAlignX"
        Me.btnAlignX.Size = New System.Drawing.Size(25, 23)
        Me.btnAlignX.TabIndex = 0
        Me.btnAlignX.Text = "X"
        Me.btnAlignX.UseVisualStyleBackColor = True
        '
        'btnShowUVs
        '
        Me.btnShowUVs.Location = New System.Drawing.Point(6, 5)
        Me.btnShowUVs.Name = "btnShowUVs"
        Me.btnShowUVs.Size = New System.Drawing.Size(88, 23)
        Me.btnShowUVs.TabIndex = 19
        Me.btnShowUVs.Text = "UV maps"
        Me.btnShowUVs.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.PictureBox3)
        Me.TabPage4.Controls.Add(Me.PictureBox2)
        Me.TabPage4.Controls.Add(Me.PictureBox1)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(681, 82)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "About"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.order
        Me.PictureBox3.Location = New System.Drawing.Point(417, 9)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(67, 64)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 11
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.XYZ
        Me.PictureBox2.Location = New System.Drawing.Point(273, 13)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(62, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.uvmap
        Me.PictureBox1.Location = New System.Drawing.Point(343, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(67, 68)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(262, 65)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Unreal _a.3d && _d.3d files viewer/converter. Version 6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(C) Selritec " & _
            "2016" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "uses CsGL, FreeImage"
        '
        'TextureListContextMenu
        '
        Me.TextureListContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectPolysWithThisTextureToolStripMenuItem})
        Me.TextureListContextMenu.Name = "TextureListContextMenu"
        Me.TextureListContextMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TextureListContextMenu.ShowImageMargin = False
        Me.TextureListContextMenu.Size = New System.Drawing.Size(189, 26)
        '
        'SelectPolysWithThisTextureToolStripMenuItem
        '
        Me.SelectPolysWithThisTextureToolStripMenuItem.Name = "SelectPolysWithThisTextureToolStripMenuItem"
        Me.SelectPolysWithThisTextureToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.SelectPolysWithThisTextureToolStripMenuItem.Text = "Select polys with this texture"
        '
        'btnGouraudToUV
        '
        Me.btnGouraudToUV.Location = New System.Drawing.Point(98, 56)
        Me.btnGouraudToUV.Name = "btnGouraudToUV"
        Me.btnGouraudToUV.Size = New System.Drawing.Size(91, 23)
        Me.btnGouraudToUV.TabIndex = 27
        Me.btnGouraudToUV.Text = "Gouraud to UV"
        Me.btnGouraudToUV.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 466)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.SplitContainer2)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "U3D model viewer/converter"
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.nuRotate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.nuAnimFPS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarAnimFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.nuStretchV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuStretchU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.nuScaleAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nuPanAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TextureListContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
