<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TexUVPreviewForm
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TexUVPreviewForm))
		Me.Label1 = New System.Windows.Forms.Label
		Me.nuSlotNum = New System.Windows.Forms.NumericUpDown
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.cbShowSelectedOnly = New System.Windows.Forms.CheckBox
		Me.btnLineColor = New System.Windows.Forms.Button
		Me.rbRotateTris = New System.Windows.Forms.RadioButton
		Me.cbShowTexture = New System.Windows.Forms.CheckBox
		Me.rbMoveSharedVerts = New System.Windows.Forms.RadioButton
		Me.rbMoveSingleVerts = New System.Windows.Forms.RadioButton
		Me.rbMoveTris = New System.Windows.Forms.RadioButton
		Me.btnLoad = New System.Windows.Forms.Button
		Me.btnRender = New System.Windows.Forms.Button
		Me.SaveUVsDlg = New System.Windows.Forms.SaveFileDialog
		Me.OpenUvDlg = New System.Windows.Forms.OpenFileDialog
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ColorDlg = New System.Windows.Forms.ColorDialog
		CType(Me.nuSlotNum, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(125, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(28, 13)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Slot:"
		'
		'nuSlotNum
		'
		Me.nuSlotNum.Location = New System.Drawing.Point(159, 6)
		Me.nuSlotNum.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
		Me.nuSlotNum.Name = "nuSlotNum"
		Me.nuSlotNum.Size = New System.Drawing.Size(49, 20)
		Me.nuSlotNum.TabIndex = 1
		'
		'Panel1
		'
		Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel1.BackColor = System.Drawing.SystemColors.Control
		Me.Panel1.Controls.Add(Me.cbShowSelectedOnly)
		Me.Panel1.Controls.Add(Me.btnLineColor)
		Me.Panel1.Controls.Add(Me.rbRotateTris)
		Me.Panel1.Controls.Add(Me.cbShowTexture)
		Me.Panel1.Controls.Add(Me.rbMoveSharedVerts)
		Me.Panel1.Controls.Add(Me.rbMoveSingleVerts)
		Me.Panel1.Controls.Add(Me.rbMoveTris)
		Me.Panel1.Controls.Add(Me.btnLoad)
		Me.Panel1.Controls.Add(Me.btnRender)
		Me.Panel1.Controls.Add(Me.nuSlotNum)
		Me.Panel1.Controls.Add(Me.Label1)
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(291, 55)
		Me.Panel1.TabIndex = 2
		'
		'cbShowSelectedOnly
		'
		Me.cbShowSelectedOnly.Appearance = System.Windows.Forms.Appearance.Button
		Me.cbShowSelectedOnly.Image = Global.U3Dbinread.My.Resources.Resources.ShowSelectedOnly
		Me.cbShowSelectedOnly.Location = New System.Drawing.Point(103, 29)
		Me.cbShowSelectedOnly.Name = "cbShowSelectedOnly"
		Me.cbShowSelectedOnly.Size = New System.Drawing.Size(23, 23)
		Me.cbShowSelectedOnly.TabIndex = 9
		Me.ToolTip1.SetToolTip(Me.cbShowSelectedOnly, "Show selected polygons only")
		Me.cbShowSelectedOnly.UseVisualStyleBackColor = True
		'
		'btnLineColor
		'
		Me.btnLineColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.btnLineColor.Location = New System.Drawing.Point(223, 29)
		Me.btnLineColor.Name = "btnLineColor"
		Me.btnLineColor.Size = New System.Drawing.Size(34, 23)
		Me.btnLineColor.TabIndex = 7
		Me.ToolTip1.SetToolTip(Me.btnLineColor, "Line color")
		Me.btnLineColor.UseVisualStyleBackColor = False
		'
		'rbRotateTris
		'
		Me.rbRotateTris.Appearance = System.Windows.Forms.Appearance.Button
		Me.rbRotateTris.Image = Global.U3Dbinread.My.Resources.Resources.rotatetri
		Me.rbRotateTris.Location = New System.Drawing.Point(75, 29)
		Me.rbRotateTris.Name = "rbRotateTris"
		Me.rbRotateTris.Size = New System.Drawing.Size(23, 23)
		Me.rbRotateTris.TabIndex = 8
		Me.rbRotateTris.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ToolTip1.SetToolTip(Me.rbRotateTris, "Rotate triangle (ie. swap verts)")
		Me.rbRotateTris.UseVisualStyleBackColor = True
		'
		'cbShowTexture
		'
		Me.cbShowTexture.AutoSize = True
		Me.cbShowTexture.Checked = True
		Me.cbShowTexture.CheckState = System.Windows.Forms.CheckState.Checked
		Me.cbShowTexture.Location = New System.Drawing.Point(133, 32)
		Me.cbShowTexture.Name = "cbShowTexture"
		Me.cbShowTexture.Size = New System.Drawing.Size(88, 17)
		Me.cbShowTexture.TabIndex = 6
		Me.cbShowTexture.Text = "Show texture"
		Me.cbShowTexture.UseVisualStyleBackColor = True
		'
		'rbMoveSharedVerts
		'
		Me.rbMoveSharedVerts.Appearance = System.Windows.Forms.Appearance.Button
		Me.rbMoveSharedVerts.Checked = True
		Me.rbMoveSharedVerts.Image = Global.U3Dbinread.My.Resources.Resources.movesharedverts
		Me.rbMoveSharedVerts.Location = New System.Drawing.Point(51, 29)
		Me.rbMoveSharedVerts.Name = "rbMoveSharedVerts"
		Me.rbMoveSharedVerts.Size = New System.Drawing.Size(23, 23)
		Me.rbMoveSharedVerts.TabIndex = 5
		Me.rbMoveSharedVerts.TabStop = True
		Me.rbMoveSharedVerts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ToolTip1.SetToolTip(Me.rbMoveSharedVerts, "Move all shared verts")
		Me.rbMoveSharedVerts.UseVisualStyleBackColor = True
		'
		'rbMoveSingleVerts
		'
		Me.rbMoveSingleVerts.Appearance = System.Windows.Forms.Appearance.Button
		Me.rbMoveSingleVerts.Image = Global.U3Dbinread.My.Resources.Resources.movesngverts
		Me.rbMoveSingleVerts.Location = New System.Drawing.Point(27, 29)
		Me.rbMoveSingleVerts.Name = "rbMoveSingleVerts"
		Me.rbMoveSingleVerts.Size = New System.Drawing.Size(23, 23)
		Me.rbMoveSingleVerts.TabIndex = 5
		Me.rbMoveSingleVerts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ToolTip1.SetToolTip(Me.rbMoveSingleVerts, "Move single vert")
		Me.rbMoveSingleVerts.UseVisualStyleBackColor = True
		'
		'rbMoveTris
		'
		Me.rbMoveTris.Appearance = System.Windows.Forms.Appearance.Button
		Me.rbMoveTris.Image = Global.U3Dbinread.My.Resources.Resources.MoveTris
		Me.rbMoveTris.Location = New System.Drawing.Point(3, 29)
		Me.rbMoveTris.Name = "rbMoveTris"
		Me.rbMoveTris.Size = New System.Drawing.Size(23, 23)
		Me.rbMoveTris.TabIndex = 4
		Me.rbMoveTris.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ToolTip1.SetToolTip(Me.rbMoveTris, "Move triangle")
		Me.rbMoveTris.UseVisualStyleBackColor = True
		'
		'btnLoad
		'
		Me.btnLoad.Location = New System.Drawing.Point(3, 3)
		Me.btnLoad.Name = "btnLoad"
		Me.btnLoad.Size = New System.Drawing.Size(58, 23)
		Me.btnLoad.TabIndex = 3
		Me.btnLoad.Text = "Load..."
		Me.btnLoad.UseVisualStyleBackColor = True
		'
		'btnRender
		'
		Me.btnRender.Location = New System.Drawing.Point(65, 3)
		Me.btnRender.Name = "btnRender"
		Me.btnRender.Size = New System.Drawing.Size(57, 23)
		Me.btnRender.TabIndex = 2
		Me.btnRender.Text = "Render"
		Me.btnRender.UseVisualStyleBackColor = True
		'
		'SaveUVsDlg
		'
		Me.SaveUVsDlg.Filter = "PNG files|*.png|All files|*.*"
		'
		'OpenUvDlg
		'
		Me.OpenUvDlg.Filter = "Datafiles|*_d.3d|3d files|*.3d"
		'
		'TexUVPreviewForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(291, 281)
		Me.Controls.Add(Me.Panel1)
		Me.DoubleBuffered = True
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MinimizeBox = False
		Me.Name = "TexUVPreviewForm"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.Text = "UV maps"
		CType(Me.nuSlotNum, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region
    Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents nuSlotNum As System.Windows.Forms.NumericUpDown
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents btnRender As System.Windows.Forms.Button
	Friend WithEvents SaveUVsDlg As System.Windows.Forms.SaveFileDialog
	Friend WithEvents btnLoad As System.Windows.Forms.Button
	Friend WithEvents OpenUvDlg As System.Windows.Forms.OpenFileDialog
	Friend WithEvents rbMoveTris As System.Windows.Forms.RadioButton
	Friend WithEvents rbMoveSharedVerts As System.Windows.Forms.RadioButton
	Friend WithEvents rbMoveSingleVerts As System.Windows.Forms.RadioButton
	Friend WithEvents cbShowTexture As System.Windows.Forms.CheckBox
	Friend WithEvents btnLineColor As System.Windows.Forms.Button
	Friend WithEvents ColorDlg As System.Windows.Forms.ColorDialog
	Friend WithEvents rbRotateTris As System.Windows.Forms.RadioButton
	Friend WithEvents cbShowSelectedOnly As System.Windows.Forms.CheckBox
End Class
