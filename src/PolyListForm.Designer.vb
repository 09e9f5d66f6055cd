<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PolyListForm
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PolyListForm))
		Me.btnRefresh = New System.Windows.Forms.Button
		Me.lv = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
		Me.v1n = New System.Windows.Forms.ColumnHeader
		Me.v2n = New System.Windows.Forms.ColumnHeader
		Me.v3n = New System.Windows.Forms.ColumnHeader
		Me.v1coord = New System.Windows.Forms.ColumnHeader
		Me.v2coord = New System.Windows.Forms.ColumnHeader
		Me.v3coord = New System.Windows.Forms.ColumnHeader
		Me.u = New System.Windows.Forms.ColumnHeader
		Me.v = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
		Me.btnGetSelection = New System.Windows.Forms.Button
		Me.btnSetSelection = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'btnRefresh
		'
		Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.btnRefresh.Location = New System.Drawing.Point(5, 323)
		Me.btnRefresh.Name = "btnRefresh"
		Me.btnRefresh.Size = New System.Drawing.Size(87, 23)
		Me.btnRefresh.TabIndex = 0
		Me.btnRefresh.Text = "Refresh"
		Me.btnRefresh.UseVisualStyleBackColor = True
		'
		'lv
		'
		Me.lv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader11, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.v1n, Me.v2n, Me.v3n, Me.v1coord, Me.v2coord, Me.v3coord, Me.u, Me.v, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
		Me.lv.FullRowSelect = True
		Me.lv.GridLines = True
		Me.lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.lv.HideSelection = False
		Me.lv.Location = New System.Drawing.Point(0, 0)
		Me.lv.Name = "lv"
		Me.lv.Size = New System.Drawing.Size(636, 317)
		Me.lv.TabIndex = 1
		Me.lv.UseCompatibleStateImageBehavior = False
		Me.lv.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "#"
		Me.ColumnHeader1.Width = 35
		'
		'ColumnHeader11
		'
		Me.ColumnHeader11.Text = "Tex"
		Me.ColumnHeader11.Width = 30
		'
		'ColumnHeader8
		'
		Me.ColumnHeader8.Text = "Type"
		'
		'ColumnHeader9
		'
		Me.ColumnHeader9.Text = "Flags"
		'
		'ColumnHeader10
		'
		Me.ColumnHeader10.Text = "Color"
		Me.ColumnHeader10.Width = 40
		'
		'v1n
		'
		Me.v1n.Text = "V1#"
		Me.v1n.Width = 35
		'
		'v2n
		'
		Me.v2n.Text = "V2#"
		Me.v2n.Width = 35
		'
		'v3n
		'
		Me.v3n.Text = "V3#"
		Me.v3n.Width = 35
		'
		'v1coord
		'
		Me.v1coord.Text = "Vert1"
		'
		'v2coord
		'
		Me.v2coord.Text = "Vert2"
		'
		'v3coord
		'
		Me.v3coord.Text = "Vert3"
		'
		'u
		'
		Me.u.Text = "U1"
		'
		'v
		'
		Me.v.Text = "V1"
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "U2"
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "V2"
		'
		'ColumnHeader4
		'
		Me.ColumnHeader4.Text = "U3"
		'
		'ColumnHeader5
		'
		Me.ColumnHeader5.Text = "V3"
		'
		'btnGetSelection
		'
		Me.btnGetSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.btnGetSelection.Location = New System.Drawing.Point(98, 323)
		Me.btnGetSelection.Name = "btnGetSelection"
		Me.btnGetSelection.Size = New System.Drawing.Size(87, 23)
		Me.btnGetSelection.TabIndex = 0
		Me.btnGetSelection.Text = "Get selection"
		Me.btnGetSelection.UseVisualStyleBackColor = True
		'
		'btnSetSelection
		'
		Me.btnSetSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.btnSetSelection.Location = New System.Drawing.Point(191, 323)
		Me.btnSetSelection.Name = "btnSetSelection"
		Me.btnSetSelection.Size = New System.Drawing.Size(87, 23)
		Me.btnSetSelection.TabIndex = 0
		Me.btnSetSelection.Text = "Set selection"
		Me.btnSetSelection.UseVisualStyleBackColor = True
		'
		'PolyListForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(636, 350)
		Me.Controls.Add(Me.lv)
		Me.Controls.Add(Me.btnSetSelection)
		Me.Controls.Add(Me.btnGetSelection)
		Me.Controls.Add(Me.btnRefresh)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "PolyListForm"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.Text = "Polygon list"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents btnRefresh As System.Windows.Forms.Button
	Friend WithEvents lv As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
	Friend WithEvents v1n As System.Windows.Forms.ColumnHeader
	Friend WithEvents v2n As System.Windows.Forms.ColumnHeader
	Friend WithEvents v3n As System.Windows.Forms.ColumnHeader
	Friend WithEvents v1coord As System.Windows.Forms.ColumnHeader
	Friend WithEvents v2coord As System.Windows.Forms.ColumnHeader
	Friend WithEvents v3coord As System.Windows.Forms.ColumnHeader
	Friend WithEvents u As System.Windows.Forms.ColumnHeader
	Friend WithEvents v As System.Windows.Forms.ColumnHeader
	Friend WithEvents btnGetSelection As System.Windows.Forms.Button
	Friend WithEvents btnSetSelection As System.Windows.Forms.Button
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
End Class
