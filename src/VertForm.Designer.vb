<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VertForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        ListView1 = New System.Windows.Forms.ListView()
        ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Label1 = New System.Windows.Forms.Label()
        nuFrame = New System.Windows.Forms.NumericUpDown()
        CType(nuFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListView1
        '
        ListView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {ColumnHeader1, ColumnHeader2, ColumnHeader3, ColumnHeader4})
        ListView1.FullRowSelect = True
        ListView1.GridLines = True
        ListView1.Location = New System.Drawing.Point(12, 38)
        ListView1.Name = "ListView1"
        ListView1.Size = New System.Drawing.Size(260, 212)
        ListView1.TabIndex = 0
        ListView1.UseCompatibleStateImageBehavior = False
        ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        ColumnHeader1.Text = "#"
        '
        'ColumnHeader2
        '
        ColumnHeader2.Text = "X"
        '
        'ColumnHeader3
        '
        ColumnHeader3.Text = "Y"
        '
        'ColumnHeader4
        '
        ColumnHeader4.Text = "Z"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(12, 14)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(39, 13)
        Label1.TabIndex = 1
        Label1.Text = "Frame:"
        '
        'nuFrame
        '
        nuFrame.Location = New System.Drawing.Point(57, 12)
        nuFrame.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        nuFrame.Name = "nuFrame"
        nuFrame.Size = New System.Drawing.Size(74, 20)
        nuFrame.TabIndex = 2
        '
        'VertForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(nuFrame)
        Me.Controls.Add(Label1)
        Me.Controls.Add(ListView1)
        Me.Name = "VertForm"
        Me.Text = "Vertex list"
        CType(nuFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nuFrame As System.Windows.Forms.NumericUpDown
End Class
