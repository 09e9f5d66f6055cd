<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditForm))
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbSelPolys = New System.Windows.Forms.TextBox
        Me.cbWeapTri = New System.Windows.Forms.CheckBox
        Me.nuTexSlot = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbNoSmooth = New System.Windows.Forms.CheckBox
        Me.cbEnvMap = New System.Windows.Forms.CheckBox
        Me.cbNoCurvy = New System.Windows.Forms.CheckBox
        Me.cbFullBright = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbTypeModul = New System.Windows.Forms.RadioButton
        Me.rbTypeMasked = New System.Windows.Forms.RadioButton
        Me.rbTypeTransl = New System.Windows.Forms.RadioButton
        Me.rbType2sided = New System.Windows.Forms.RadioButton
        Me.rbTypeNormal = New System.Windows.Forms.RadioButton
        Me.btnSelAll = New System.Windows.Forms.Button
        Me.btnSelNone = New System.Windows.Forms.Button
        Me.btnSelInvert = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnApplyTexture = New System.Windows.Forms.Button
        Me.btnApplyFlags = New System.Windows.Forms.Button
        Me.nuColor = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnApplyPositions = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.nuUV3V = New System.Windows.Forms.NumericUpDown
        Me.nuUV3U = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.nuUV2V = New System.Windows.Forms.NumericUpDown
        Me.nuUV2U = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.nuUV1V = New System.Windows.Forms.NumericUpDown
        Me.nuUV1U = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.nuVert3 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.nuVert2 = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.nuVert1 = New System.Windows.Forms.NumericUpDown
        CType(Me.nuTexSlot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.nuColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.nuUV3V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuUV3U, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuUV2V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuUV2U, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuUV1V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuUV1U, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuVert3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuVert2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuVert1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Selected polys:"
        '
        'tbSelPolys
        '
        Me.tbSelPolys.Location = New System.Drawing.Point(4, 21)
        Me.tbSelPolys.Multiline = True
        Me.tbSelPolys.Name = "tbSelPolys"
        Me.tbSelPolys.ReadOnly = True
        Me.tbSelPolys.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbSelPolys.Size = New System.Drawing.Size(267, 59)
        Me.tbSelPolys.TabIndex = 1
        '
        'cbWeapTri
        '
        Me.cbWeapTri.AutoSize = True
        Me.cbWeapTri.Location = New System.Drawing.Point(138, 80)
        Me.cbWeapTri.Name = "cbWeapTri"
        Me.cbWeapTri.Size = New System.Drawing.Size(104, 17)
        Me.cbWeapTri.TabIndex = 7
        Me.cbWeapTri.Text = "Weapon triangle"
        Me.cbWeapTri.UseVisualStyleBackColor = True
        '
        'nuTexSlot
        '
        Me.nuTexSlot.Location = New System.Drawing.Point(202, 101)
        Me.nuTexSlot.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nuTexSlot.Name = "nuTexSlot"
        Me.nuTexSlot.Size = New System.Drawing.Size(54, 20)
        Me.nuTexSlot.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(132, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Texture slot:"
        '
        'cbNoSmooth
        '
        Me.cbNoSmooth.AutoSize = True
        Me.cbNoSmooth.Location = New System.Drawing.Point(138, 62)
        Me.cbNoSmooth.Name = "cbNoSmooth"
        Me.cbNoSmooth.Size = New System.Drawing.Size(77, 17)
        Me.cbNoSmooth.TabIndex = 4
        Me.cbNoSmooth.Text = "No smooth"
        Me.cbNoSmooth.UseVisualStyleBackColor = True
        '
        'cbEnvMap
        '
        Me.cbEnvMap.AutoSize = True
        Me.cbEnvMap.Location = New System.Drawing.Point(138, 44)
        Me.cbEnvMap.Name = "cbEnvMap"
        Me.cbEnvMap.Size = New System.Drawing.Size(102, 17)
        Me.cbEnvMap.TabIndex = 3
        Me.cbEnvMap.Text = "Enviro. mapping"
        Me.cbEnvMap.UseVisualStyleBackColor = True
        '
        'cbNoCurvy
        '
        Me.cbNoCurvy.AutoSize = True
        Me.cbNoCurvy.Location = New System.Drawing.Point(138, 26)
        Me.cbNoCurvy.Name = "cbNoCurvy"
        Me.cbNoCurvy.Size = New System.Drawing.Size(69, 17)
        Me.cbNoCurvy.TabIndex = 2
        Me.cbNoCurvy.Text = "No curvy"
        Me.cbNoCurvy.UseVisualStyleBackColor = True
        '
        'cbFullBright
        '
        Me.cbFullBright.AutoSize = True
        Me.cbFullBright.Location = New System.Drawing.Point(138, 8)
        Me.cbFullBright.Name = "cbFullBright"
        Me.cbFullBright.Size = New System.Drawing.Size(93, 17)
        Me.cbFullBright.TabIndex = 1
        Me.cbFullBright.Text = "Full brightness"
        Me.cbFullBright.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbTypeModul)
        Me.GroupBox2.Controls.Add(Me.rbTypeMasked)
        Me.GroupBox2.Controls.Add(Me.rbTypeTransl)
        Me.GroupBox2.Controls.Add(Me.rbType2sided)
        Me.GroupBox2.Controls.Add(Me.rbTypeNormal)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(123, 115)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Type"
        '
        'rbTypeModul
        '
        Me.rbTypeModul.AutoSize = True
        Me.rbTypeModul.Location = New System.Drawing.Point(6, 91)
        Me.rbTypeModul.Name = "rbTypeModul"
        Me.rbTypeModul.Size = New System.Drawing.Size(75, 17)
        Me.rbTypeModul.TabIndex = 4
        Me.rbTypeModul.TabStop = True
        Me.rbTypeModul.Text = "Modulated"
        Me.rbTypeModul.UseVisualStyleBackColor = True
        '
        'rbTypeMasked
        '
        Me.rbTypeMasked.AutoSize = True
        Me.rbTypeMasked.Location = New System.Drawing.Point(6, 73)
        Me.rbTypeMasked.Name = "rbTypeMasked"
        Me.rbTypeMasked.Size = New System.Drawing.Size(63, 17)
        Me.rbTypeMasked.TabIndex = 3
        Me.rbTypeMasked.TabStop = True
        Me.rbTypeMasked.Text = "Masked"
        Me.rbTypeMasked.UseVisualStyleBackColor = True
        '
        'rbTypeTransl
        '
        Me.rbTypeTransl.AutoSize = True
        Me.rbTypeTransl.Location = New System.Drawing.Point(6, 55)
        Me.rbTypeTransl.Name = "rbTypeTransl"
        Me.rbTypeTransl.Size = New System.Drawing.Size(81, 17)
        Me.rbTypeTransl.TabIndex = 2
        Me.rbTypeTransl.TabStop = True
        Me.rbTypeTransl.Text = "Translucent"
        Me.rbTypeTransl.UseVisualStyleBackColor = True
        '
        'rbType2sided
        '
        Me.rbType2sided.AutoSize = True
        Me.rbType2sided.Location = New System.Drawing.Point(6, 37)
        Me.rbType2sided.Name = "rbType2sided"
        Me.rbType2sided.Size = New System.Drawing.Size(95, 17)
        Me.rbType2sided.TabIndex = 1
        Me.rbType2sided.TabStop = True
        Me.rbType2sided.Text = "Normal 2-sided"
        Me.rbType2sided.UseVisualStyleBackColor = True
        '
        'rbTypeNormal
        '
        Me.rbTypeNormal.AutoSize = True
        Me.rbTypeNormal.Location = New System.Drawing.Point(6, 19)
        Me.rbTypeNormal.Name = "rbTypeNormal"
        Me.rbTypeNormal.Size = New System.Drawing.Size(95, 17)
        Me.rbTypeNormal.TabIndex = 0
        Me.rbTypeNormal.TabStop = True
        Me.rbTypeNormal.Text = "Normal 1-sided"
        Me.rbTypeNormal.UseVisualStyleBackColor = True
        '
        'btnSelAll
        '
        Me.btnSelAll.Location = New System.Drawing.Point(4, 86)
        Me.btnSelAll.Name = "btnSelAll"
        Me.btnSelAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSelAll.TabIndex = 3
        Me.btnSelAll.Text = "Select all"
        Me.btnSelAll.UseVisualStyleBackColor = True
        '
        'btnSelNone
        '
        Me.btnSelNone.Location = New System.Drawing.Point(85, 86)
        Me.btnSelNone.Name = "btnSelNone"
        Me.btnSelNone.Size = New System.Drawing.Size(75, 23)
        Me.btnSelNone.TabIndex = 4
        Me.btnSelNone.Text = "Select none"
        Me.btnSelNone.UseVisualStyleBackColor = True
        '
        'btnSelInvert
        '
        Me.btnSelInvert.Location = New System.Drawing.Point(166, 86)
        Me.btnSelInvert.Name = "btnSelInvert"
        Me.btnSelInvert.Size = New System.Drawing.Size(75, 23)
        Me.btnSelInvert.TabIndex = 5
        Me.btnSelInvert.Text = "Invert sel."
        Me.btnSelInvert.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(4, 115)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(267, 226)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnApplyTexture)
        Me.TabPage1.Controls.Add(Me.btnApplyFlags)
        Me.TabPage1.Controls.Add(Me.cbWeapTri)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.nuColor)
        Me.TabPage1.Controls.Add(Me.nuTexSlot)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.cbFullBright)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.cbNoCurvy)
        Me.TabPage1.Controls.Add(Me.cbNoSmooth)
        Me.TabPage1.Controls.Add(Me.cbEnvMap)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(259, 200)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Flags"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnApplyTexture
        '
        Me.btnApplyTexture.Location = New System.Drawing.Point(143, 151)
        Me.btnApplyTexture.Name = "btnApplyTexture"
        Me.btnApplyTexture.Size = New System.Drawing.Size(92, 40)
        Me.btnApplyTexture.TabIndex = 8
        Me.btnApplyTexture.Text = "Apply texture && color"
        Me.btnApplyTexture.UseVisualStyleBackColor = True
        '
        'btnApplyFlags
        '
        Me.btnApplyFlags.Location = New System.Drawing.Point(6, 127)
        Me.btnApplyFlags.Name = "btnApplyFlags"
        Me.btnApplyFlags.Size = New System.Drawing.Size(81, 23)
        Me.btnApplyFlags.TabIndex = 8
        Me.btnApplyFlags.Text = "Apply flags"
        Me.btnApplyFlags.UseVisualStyleBackColor = True
        '
        'nuColor
        '
        Me.nuColor.Location = New System.Drawing.Point(202, 122)
        Me.nuColor.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nuColor.Name = "nuColor"
        Me.nuColor.Size = New System.Drawing.Size(54, 20)
        Me.nuColor.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(162, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Color:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnApplyPositions)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.nuUV3V)
        Me.TabPage2.Controls.Add(Me.nuUV3U)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.nuUV2V)
        Me.TabPage2.Controls.Add(Me.nuUV2U)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.nuUV1V)
        Me.TabPage2.Controls.Add(Me.nuUV1U)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.nuVert3)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.nuVert2)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.nuVert1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(259, 200)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Positions"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnApplyPositions
        '
        Me.btnApplyPositions.Location = New System.Drawing.Point(6, 171)
        Me.btnApplyPositions.Name = "btnApplyPositions"
        Me.btnApplyPositions.Size = New System.Drawing.Size(65, 23)
        Me.btnApplyPositions.TabIndex = 17
        Me.btnApplyPositions.Text = "Apply"
        Me.btnApplyPositions.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Vertex numbers:"
        '
        'nuUV3V
        '
        Me.nuUV3V.DecimalPlaces = 6
        Me.nuUV3V.Location = New System.Drawing.Point(163, 123)
        Me.nuUV3V.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nuUV3V.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nuUV3V.Name = "nuUV3V"
        Me.nuUV3V.Size = New System.Drawing.Size(70, 20)
        Me.nuUV3V.TabIndex = 14
        '
        'nuUV3U
        '
        Me.nuUV3U.DecimalPlaces = 6
        Me.nuUV3U.Location = New System.Drawing.Point(163, 102)
        Me.nuUV3U.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nuUV3U.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nuUV3U.Name = "nuUV3U"
        Me.nuUV3U.Size = New System.Drawing.Size(70, 20)
        Me.nuUV3U.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(130, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "UV3:"
        '
        'nuUV2V
        '
        Me.nuUV2V.DecimalPlaces = 6
        Me.nuUV2V.Location = New System.Drawing.Point(163, 76)
        Me.nuUV2V.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nuUV2V.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nuUV2V.Name = "nuUV2V"
        Me.nuUV2V.Size = New System.Drawing.Size(70, 20)
        Me.nuUV2V.TabIndex = 11
        '
        'nuUV2U
        '
        Me.nuUV2U.DecimalPlaces = 6
        Me.nuUV2U.Location = New System.Drawing.Point(163, 55)
        Me.nuUV2U.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nuUV2U.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nuUV2U.Name = "nuUV2U"
        Me.nuUV2U.Size = New System.Drawing.Size(70, 20)
        Me.nuUV2U.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(131, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "UV2:"
        '
        'nuUV1V
        '
        Me.nuUV1V.DecimalPlaces = 6
        Me.nuUV1V.Location = New System.Drawing.Point(163, 29)
        Me.nuUV1V.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nuUV1V.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nuUV1V.Name = "nuUV1V"
        Me.nuUV1V.Size = New System.Drawing.Size(70, 20)
        Me.nuUV1V.TabIndex = 8
        '
        'nuUV1U
        '
        Me.nuUV1U.DecimalPlaces = 6
        Me.nuUV1U.Location = New System.Drawing.Point(163, 8)
        Me.nuUV1U.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nuUV1U.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nuUV1U.Name = "nuUV1U"
        Me.nuUV1U.Size = New System.Drawing.Size(70, 20)
        Me.nuUV1U.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(131, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "UV1:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Vert 3:"
        '
        'nuVert3
        '
        Me.nuVert3.Location = New System.Drawing.Point(48, 78)
        Me.nuVert3.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nuVert3.Name = "nuVert3"
        Me.nuVert3.Size = New System.Drawing.Size(61, 20)
        Me.nuVert3.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Vert 2:"
        '
        'nuVert2
        '
        Me.nuVert2.Location = New System.Drawing.Point(48, 52)
        Me.nuVert2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nuVert2.Name = "nuVert2"
        Me.nuVert2.Size = New System.Drawing.Size(61, 20)
        Me.nuVert2.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Vert 1:"
        '
        'nuVert1
        '
        Me.nuVert1.Location = New System.Drawing.Point(48, 26)
        Me.nuVert1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nuVert1.Name = "nuVert1"
        Me.nuVert1.Size = New System.Drawing.Size(61, 20)
        Me.nuVert1.TabIndex = 0
        '
        'EditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(274, 347)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnSelInvert)
        Me.Controls.Add(Me.btnSelNone)
        Me.Controls.Add(Me.btnSelAll)
        Me.Controls.Add(Me.tbSelPolys)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "EditForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Edit polys"
        CType(Me.nuTexSlot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.nuColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.nuUV3V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuUV3U, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuUV2V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuUV2U, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuUV1V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuUV1U, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuVert3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuVert2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuVert1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbSelPolys As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTypeModul As System.Windows.Forms.RadioButton
    Friend WithEvents rbTypeMasked As System.Windows.Forms.RadioButton
    Friend WithEvents rbTypeTransl As System.Windows.Forms.RadioButton
    Friend WithEvents rbType2sided As System.Windows.Forms.RadioButton
    Friend WithEvents rbTypeNormal As System.Windows.Forms.RadioButton
    Friend WithEvents cbNoSmooth As System.Windows.Forms.CheckBox
    Friend WithEvents cbEnvMap As System.Windows.Forms.CheckBox
    Friend WithEvents cbNoCurvy As System.Windows.Forms.CheckBox
    Friend WithEvents cbFullBright As System.Windows.Forms.CheckBox
    Friend WithEvents nuTexSlot As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSelAll As System.Windows.Forms.Button
    Friend WithEvents btnSelNone As System.Windows.Forms.Button
    Friend WithEvents btnSelInvert As System.Windows.Forms.Button
    Friend WithEvents cbWeapTri As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nuVert3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nuVert2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nuVert1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuUV3V As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuUV3U As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nuUV2V As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuUV2U As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nuUV1V As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuUV1U As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnApplyFlags As System.Windows.Forms.Button
    Friend WithEvents btnApplyPositions As System.Windows.Forms.Button
    Friend WithEvents btnApplyTexture As System.Windows.Forms.Button
    Friend WithEvents nuColor As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
