<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ObjImportForm
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lbFrames = New System.Windows.Forms.ListBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lbVMax = New System.Windows.Forms.Label
        Me.lbZMax = New System.Windows.Forms.Label
        Me.lbUMax = New System.Windows.Forms.Label
        Me.lbYMax = New System.Windows.Forms.Label
        Me.lbXMax = New System.Windows.Forms.Label
        Me.lbVMin = New System.Windows.Forms.Label
        Me.lbZMin = New System.Windows.Forms.Label
        Me.lbUMin = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbYMin = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbXMin = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.nuScaleOverall = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnScaleToFit = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.OpenDlg = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lbVerts = New System.Windows.Forms.Label
        Me.lbPolys = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.nuMoveZ = New System.Windows.Forms.NumericUpDown
        Me.nuMoveY = New System.Windows.Forms.NumericUpDown
        Me.nuMoveX = New System.Windows.Forms.NumericUpDown
        Me.btnMoveScaleToFit = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbGroupsGSyntax = New System.Windows.Forms.RadioButton
        Me.rbGroupsToTexSlots = New System.Windows.Forms.RadioButton
        Me.rbGroupsIgnore = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.nuFitMargin = New System.Windows.Forms.NumericUpDown
        Me.HelpLink = New System.Windows.Forms.LinkLabel
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nuScaleOverall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nuMoveZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuMoveY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuMoveX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.nuFitMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnRemove)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.lbFrames)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(165, 505)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Frames"
        '
        'btnRemove
        '
        Me.btnRemove.Enabled = False
        Me.btnRemove.Location = New System.Drawing.Point(74, 19)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(62, 23)
        Me.btnRemove.TabIndex = 2
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        Me.btnRemove.Visible = False
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(6, 19)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(62, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lbFrames
        '
        Me.lbFrames.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbFrames.FormattingEnabled = True
        Me.lbFrames.IntegralHeight = False
        Me.lbFrames.Location = New System.Drawing.Point(6, 48)
        Me.lbFrames.Name = "lbFrames"
        Me.lbFrames.Size = New System.Drawing.Size(153, 447)
        Me.lbFrames.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lbVMax)
        Me.GroupBox2.Controls.Add(Me.lbZMax)
        Me.GroupBox2.Controls.Add(Me.lbUMax)
        Me.GroupBox2.Controls.Add(Me.lbYMax)
        Me.GroupBox2.Controls.Add(Me.lbXMax)
        Me.GroupBox2.Controls.Add(Me.lbVMin)
        Me.GroupBox2.Controls.Add(Me.lbZMin)
        Me.GroupBox2.Controls.Add(Me.lbUMin)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.lbYMin)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.lbXMin)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(183, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(216, 118)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Boundaries (original)"
        '
        'lbVMax
        '
        Me.lbVMax.AutoSize = True
        Me.lbVMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbVMax.Location = New System.Drawing.Point(113, 96)
        Me.lbVMax.Name = "lbVMax"
        Me.lbVMax.Size = New System.Drawing.Size(10, 12)
        Me.lbVMax.TabIndex = 0
        Me.lbVMax.Text = "0"
        '
        'lbZMax
        '
        Me.lbZMax.AutoSize = True
        Me.lbZMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbZMax.Location = New System.Drawing.Point(113, 55)
        Me.lbZMax.Name = "lbZMax"
        Me.lbZMax.Size = New System.Drawing.Size(10, 12)
        Me.lbZMax.TabIndex = 0
        Me.lbZMax.Text = "0"
        '
        'lbUMax
        '
        Me.lbUMax.AutoSize = True
        Me.lbUMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbUMax.Location = New System.Drawing.Point(113, 78)
        Me.lbUMax.Name = "lbUMax"
        Me.lbUMax.Size = New System.Drawing.Size(10, 12)
        Me.lbUMax.TabIndex = 0
        Me.lbUMax.Text = "0"
        '
        'lbYMax
        '
        Me.lbYMax.AutoSize = True
        Me.lbYMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbYMax.Location = New System.Drawing.Point(113, 37)
        Me.lbYMax.Name = "lbYMax"
        Me.lbYMax.Size = New System.Drawing.Size(10, 12)
        Me.lbYMax.TabIndex = 0
        Me.lbYMax.Text = "0"
        '
        'lbXMax
        '
        Me.lbXMax.AutoSize = True
        Me.lbXMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbXMax.Location = New System.Drawing.Point(113, 19)
        Me.lbXMax.Name = "lbXMax"
        Me.lbXMax.Size = New System.Drawing.Size(10, 12)
        Me.lbXMax.TabIndex = 0
        Me.lbXMax.Text = "0"
        '
        'lbVMin
        '
        Me.lbVMin.AutoSize = True
        Me.lbVMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbVMin.Location = New System.Drawing.Point(16, 96)
        Me.lbVMin.Name = "lbVMin"
        Me.lbVMin.Size = New System.Drawing.Size(10, 12)
        Me.lbVMin.TabIndex = 0
        Me.lbVMin.Text = "0"
        '
        'lbZMin
        '
        Me.lbZMin.AutoSize = True
        Me.lbZMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbZMin.Location = New System.Drawing.Point(16, 55)
        Me.lbZMin.Name = "lbZMin"
        Me.lbZMin.Size = New System.Drawing.Size(10, 12)
        Me.lbZMin.TabIndex = 0
        Me.lbZMin.Text = "0"
        '
        'lbUMin
        '
        Me.lbUMin.AutoSize = True
        Me.lbUMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbUMin.Location = New System.Drawing.Point(16, 78)
        Me.lbUMin.Name = "lbUMin"
        Me.lbUMin.Size = New System.Drawing.Size(10, 12)
        Me.lbUMin.TabIndex = 0
        Me.lbUMin.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "V:"
        '
        'lbYMin
        '
        Me.lbYMin.AutoSize = True
        Me.lbYMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbYMin.Location = New System.Drawing.Point(16, 37)
        Me.lbYMin.Name = "lbYMin"
        Me.lbYMin.Size = New System.Drawing.Size(10, 12)
        Me.lbYMin.TabIndex = 0
        Me.lbYMin.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "U:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Z:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Y:"
        '
        'lbXMin
        '
        Me.lbXMin.AutoSize = True
        Me.lbXMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbXMin.Location = New System.Drawing.Point(16, 19)
        Me.lbXMin.Name = "lbXMin"
        Me.lbXMin.Size = New System.Drawing.Size(10, 12)
        Me.lbXMin.TabIndex = 0
        Me.lbXMin.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "X:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.nuScaleOverall)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(183, 281)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(216, 47)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Scaling"
        '
        'nuScaleOverall
        '
        Me.nuScaleOverall.DecimalPlaces = 6
        Me.nuScaleOverall.Location = New System.Drawing.Point(53, 19)
        Me.nuScaleOverall.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nuScaleOverall.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nuScaleOverall.Name = "nuScaleOverall"
        Me.nuScaleOverall.Size = New System.Drawing.Size(114, 20)
        Me.nuScaleOverall.TabIndex = 1
        Me.nuScaleOverall.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Overall:"
        '
        'btnScaleToFit
        '
        Me.btnScaleToFit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScaleToFit.Location = New System.Drawing.Point(183, 334)
        Me.btnScaleToFit.Name = "btnScaleToFit"
        Me.btnScaleToFit.Size = New System.Drawing.Size(116, 23)
        Me.btnScaleToFit.TabIndex = 2
        Me.btnScaleToFit.Text = "Scale to fit"
        Me.btnScaleToFit.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(324, 494)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'OpenDlg
        '
        Me.OpenDlg.Filter = "Wavefront OBJ|*.obj|All files|*.*"
        Me.OpenDlg.Multiselect = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.lbVerts)
        Me.GroupBox6.Controls.Add(Me.lbPolys)
        Me.GroupBox6.Location = New System.Drawing.Point(183, 136)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(216, 41)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Count (frame 0)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(101, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Polys:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(34, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Verts:"
        '
        'lbVerts
        '
        Me.lbVerts.AutoSize = True
        Me.lbVerts.Location = New System.Drawing.Point(40, 20)
        Me.lbVerts.Name = "lbVerts"
        Me.lbVerts.Size = New System.Drawing.Size(13, 13)
        Me.lbVerts.TabIndex = 0
        Me.lbVerts.Text = "0"
        '
        'lbPolys
        '
        Me.lbPolys.AutoSize = True
        Me.lbPolys.Location = New System.Drawing.Point(134, 20)
        Me.lbPolys.Name = "lbPolys"
        Me.lbPolys.Size = New System.Drawing.Size(13, 13)
        Me.lbPolys.TabIndex = 0
        Me.lbPolys.Text = "0"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.nuMoveZ)
        Me.GroupBox4.Controls.Add(Me.nuMoveY)
        Me.GroupBox4.Controls.Add(Me.nuMoveX)
        Me.GroupBox4.Location = New System.Drawing.Point(183, 183)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(216, 92)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Moving"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Z:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(30, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Y:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "X:"
        '
        'nuMoveZ
        '
        Me.nuMoveZ.DecimalPlaces = 6
        Me.nuMoveZ.Location = New System.Drawing.Point(53, 61)
        Me.nuMoveZ.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nuMoveZ.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nuMoveZ.Name = "nuMoveZ"
        Me.nuMoveZ.Size = New System.Drawing.Size(114, 20)
        Me.nuMoveZ.TabIndex = 2
        '
        'nuMoveY
        '
        Me.nuMoveY.DecimalPlaces = 6
        Me.nuMoveY.Location = New System.Drawing.Point(53, 40)
        Me.nuMoveY.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nuMoveY.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nuMoveY.Name = "nuMoveY"
        Me.nuMoveY.Size = New System.Drawing.Size(114, 20)
        Me.nuMoveY.TabIndex = 2
        '
        'nuMoveX
        '
        Me.nuMoveX.DecimalPlaces = 6
        Me.nuMoveX.Location = New System.Drawing.Point(53, 19)
        Me.nuMoveX.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nuMoveX.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nuMoveX.Name = "nuMoveX"
        Me.nuMoveX.Size = New System.Drawing.Size(114, 20)
        Me.nuMoveX.TabIndex = 2
        '
        'btnMoveScaleToFit
        '
        Me.btnMoveScaleToFit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveScaleToFit.Location = New System.Drawing.Point(183, 363)
        Me.btnMoveScaleToFit.Name = "btnMoveScaleToFit"
        Me.btnMoveScaleToFit.Size = New System.Drawing.Size(116, 23)
        Me.btnMoveScaleToFit.TabIndex = 10
        Me.btnMoveScaleToFit.Text = "Move && scale to fit"
        Me.btnMoveScaleToFit.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.rbGroupsGSyntax)
        Me.GroupBox5.Controls.Add(Me.rbGroupsToTexSlots)
        Me.GroupBox5.Controls.Add(Me.rbGroupsIgnore)
        Me.GroupBox5.Location = New System.Drawing.Point(183, 392)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(216, 94)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Groups"
        '
        'rbGroupsGSyntax
        '
        Me.rbGroupsGSyntax.AutoSize = True
        Me.rbGroupsGSyntax.Location = New System.Drawing.Point(6, 65)
        Me.rbGroupsGSyntax.Name = "rbGroupsGSyntax"
        Me.rbGroupsGSyntax.Size = New System.Drawing.Size(94, 17)
        Me.rbGroupsGSyntax.TabIndex = 1
        Me.rbGroupsGSyntax.Text = "Use G_ syntax"
        Me.rbGroupsGSyntax.UseVisualStyleBackColor = True
        '
        'rbGroupsToTexSlots
        '
        Me.rbGroupsToTexSlots.AutoSize = True
        Me.rbGroupsToTexSlots.Checked = True
        Me.rbGroupsToTexSlots.Location = New System.Drawing.Point(6, 42)
        Me.rbGroupsToTexSlots.Name = "rbGroupsToTexSlots"
        Me.rbGroupsToTexSlots.Size = New System.Drawing.Size(162, 17)
        Me.rbGroupsToTexSlots.TabIndex = 1
        Me.rbGroupsToTexSlots.TabStop = True
        Me.rbGroupsToTexSlots.Text = "Assign texture slots to groups"
        Me.rbGroupsToTexSlots.UseVisualStyleBackColor = True
        '
        'rbGroupsIgnore
        '
        Me.rbGroupsIgnore.AutoSize = True
        Me.rbGroupsIgnore.Location = New System.Drawing.Point(6, 19)
        Me.rbGroupsIgnore.Name = "rbGroupsIgnore"
        Me.rbGroupsIgnore.Size = New System.Drawing.Size(55, 17)
        Me.rbGroupsIgnore.TabIndex = 1
        Me.rbGroupsIgnore.Text = "Ignore"
        Me.rbGroupsIgnore.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(312, 336)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Margin:"
        '
        'nuFitMargin
        '
        Me.nuFitMargin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nuFitMargin.DecimalPlaces = 3
        Me.nuFitMargin.Location = New System.Drawing.Point(312, 352)
        Me.nuFitMargin.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.nuFitMargin.Name = "nuFitMargin"
        Me.nuFitMargin.Size = New System.Drawing.Size(55, 20)
        Me.nuFitMargin.TabIndex = 13
        Me.nuFitMargin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'HelpLink
        '
        Me.HelpLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpLink.AutoSize = True
        Me.HelpLink.Location = New System.Drawing.Point(183, 495)
        Me.HelpLink.Name = "HelpLink"
        Me.HelpLink.Size = New System.Drawing.Size(29, 13)
        Me.HelpLink.TabIndex = 14
        Me.HelpLink.TabStop = True
        Me.HelpLink.Text = "Help"
        '
        'ObjImportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 527)
        Me.Controls.Add(Me.HelpLink)
        Me.Controls.Add(Me.nuFitMargin)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btnMoveScaleToFit)
        Me.Controls.Add(Me.btnScaleToFit)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ObjImportForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "OBJ import"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nuScaleOverall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nuMoveZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuMoveY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuMoveX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.nuFitMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbFrames As System.Windows.Forms.ListBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbZMax As System.Windows.Forms.Label
    Friend WithEvents lbYMax As System.Windows.Forms.Label
    Friend WithEvents lbXMax As System.Windows.Forms.Label
    Friend WithEvents lbZMin As System.Windows.Forms.Label
    Friend WithEvents lbYMin As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbXMin As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents nuScaleOverall As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbVMax As System.Windows.Forms.Label
    Friend WithEvents lbUMax As System.Windows.Forms.Label
    Friend WithEvents lbVMin As System.Windows.Forms.Label
    Friend WithEvents lbUMin As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents OpenDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lbVerts As System.Windows.Forms.Label
    Friend WithEvents lbPolys As System.Windows.Forms.Label
    Friend WithEvents btnScaleToFit As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nuMoveZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuMoveY As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuMoveX As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnMoveScaleToFit As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nuFitMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbGroupsGSyntax As System.Windows.Forms.RadioButton
    Friend WithEvents rbGroupsToTexSlots As System.Windows.Forms.RadioButton
    Friend WithEvents rbGroupsIgnore As System.Windows.Forms.RadioButton
    Friend WithEvents HelpLink As System.Windows.Forms.LinkLabel
End Class
