<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MoveModelForm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nuAmount = New System.Windows.Forms.NumericUpDown()
        Me.btnXPlus = New System.Windows.Forms.Button()
        Me.btnXMinus = New System.Windows.Forms.Button()
        Me.btnYPlus = New System.Windows.Forms.Button()
        Me.btnYMinus = New System.Windows.Forms.Button()
        Me.btnZPlus = New System.Windows.Forms.Button()
        Me.btnZMinus = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        CType(Me.nuAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "This applies only to the current frame."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Amount:"
        '
        'nuAmount
        '
        Me.nuAmount.Location = New System.Drawing.Point(64, 12)
        Me.nuAmount.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.nuAmount.Name = "nuAmount"
        Me.nuAmount.Size = New System.Drawing.Size(72, 20)
        Me.nuAmount.TabIndex = 2
        Me.nuAmount.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'btnXPlus
        '
        Me.btnXPlus.Location = New System.Drawing.Point(3, 3)
        Me.btnXPlus.Name = "btnXPlus"
        Me.btnXPlus.Size = New System.Drawing.Size(37, 23)
        Me.btnXPlus.TabIndex = 3
        Me.btnXPlus.Text = "X +"
        Me.btnXPlus.UseVisualStyleBackColor = True
        '
        'btnXMinus
        '
        Me.btnXMinus.Location = New System.Drawing.Point(46, 3)
        Me.btnXMinus.Name = "btnXMinus"
        Me.btnXMinus.Size = New System.Drawing.Size(37, 23)
        Me.btnXMinus.TabIndex = 3
        Me.btnXMinus.Text = "X -"
        Me.btnXMinus.UseVisualStyleBackColor = True
        '
        'btnYPlus
        '
        Me.btnYPlus.Location = New System.Drawing.Point(3, 3)
        Me.btnYPlus.Name = "btnYPlus"
        Me.btnYPlus.Size = New System.Drawing.Size(37, 23)
        Me.btnYPlus.TabIndex = 3
        Me.btnYPlus.Text = "Y +"
        Me.btnYPlus.UseVisualStyleBackColor = True
        '
        'btnYMinus
        '
        Me.btnYMinus.Location = New System.Drawing.Point(46, 3)
        Me.btnYMinus.Name = "btnYMinus"
        Me.btnYMinus.Size = New System.Drawing.Size(37, 23)
        Me.btnYMinus.TabIndex = 3
        Me.btnYMinus.Text = "Y -"
        Me.btnYMinus.UseVisualStyleBackColor = True
        '
        'btnZPlus
        '
        Me.btnZPlus.Location = New System.Drawing.Point(3, 4)
        Me.btnZPlus.Name = "btnZPlus"
        Me.btnZPlus.Size = New System.Drawing.Size(37, 23)
        Me.btnZPlus.TabIndex = 3
        Me.btnZPlus.Text = "Z +"
        Me.btnZPlus.UseVisualStyleBackColor = True
        '
        'btnZMinus
        '
        Me.btnZMinus.Location = New System.Drawing.Point(46, 4)
        Me.btnZMinus.Name = "btnZMinus"
        Me.btnZMinus.Size = New System.Drawing.Size(37, 23)
        Me.btnZMinus.TabIndex = 3
        Me.btnZMinus.Text = "Z -"
        Me.btnZMinus.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Red
        Me.Panel1.Controls.Add(Me.btnXPlus)
        Me.Panel1.Controls.Add(Me.btnXMinus)
        Me.Panel1.Location = New System.Drawing.Point(29, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(87, 30)
        Me.Panel1.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Lime
        Me.Panel2.Controls.Add(Me.btnYPlus)
        Me.Panel2.Controls.Add(Me.btnYMinus)
        Me.Panel2.Location = New System.Drawing.Point(29, 67)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(87, 30)
        Me.Panel2.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Blue
        Me.Panel3.Controls.Add(Me.btnZPlus)
        Me.Panel3.Controls.Add(Me.btnZMinus)
        Me.Panel3.Location = New System.Drawing.Point(29, 96)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(87, 30)
        Me.Panel3.TabIndex = 4
        '
        'MoveModelForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(151, 173)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.nuAmount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MoveModelForm"
        Me.ShowInTaskbar = False
        Me.Text = "Move model"
        CType(Me.nuAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nuAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnXPlus As System.Windows.Forms.Button
    Friend WithEvents btnXMinus As System.Windows.Forms.Button
    Friend WithEvents btnYPlus As System.Windows.Forms.Button
    Friend WithEvents btnYMinus As System.Windows.Forms.Button
    Friend WithEvents btnZPlus As System.Windows.Forms.Button
    Friend WithEvents btnZMinus As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
