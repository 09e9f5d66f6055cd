<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RemapTexForm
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nu0 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nu1 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nu2 = New System.Windows.Forms.NumericUpDown()
        Me.nu3 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nu4 = New System.Windows.Forms.NumericUpDown()
        Me.nu6 = New System.Windows.Forms.NumericUpDown()
        Me.nu5 = New System.Windows.Forms.NumericUpDown()
        Me.nu7 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.nu8 = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        CType(Me.nu0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nu4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nu6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nu5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nu7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nu8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(70, 231)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "From:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(78, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "To:"
        '
        'nu0
        '
        Me.nu0.Location = New System.Drawing.Point(71, 30)
        Me.nu0.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nu0.Name = "nu0"
        Me.nu0.Size = New System.Drawing.Size(48, 20)
        Me.nu0.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "0"
        '
        'nu1
        '
        Me.nu1.Location = New System.Drawing.Point(71, 51)
        Me.nu1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nu1.Name = "nu1"
        Me.nu1.Size = New System.Drawing.Size(48, 20)
        Me.nu1.TabIndex = 2
        Me.nu1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "1"
        '
        'nu2
        '
        Me.nu2.Location = New System.Drawing.Point(71, 72)
        Me.nu2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nu2.Name = "nu2"
        Me.nu2.Size = New System.Drawing.Size(48, 20)
        Me.nu2.TabIndex = 2
        Me.nu2.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nu3
        '
        Me.nu3.Location = New System.Drawing.Point(71, 93)
        Me.nu3.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nu3.Name = "nu3"
        Me.nu3.Size = New System.Drawing.Size(48, 20)
        Me.nu3.TabIndex = 2
        Me.nu3.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "3"
        '
        'nu4
        '
        Me.nu4.Location = New System.Drawing.Point(71, 114)
        Me.nu4.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nu4.Name = "nu4"
        Me.nu4.Size = New System.Drawing.Size(48, 20)
        Me.nu4.TabIndex = 2
        Me.nu4.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'nu6
        '
        Me.nu6.Location = New System.Drawing.Point(71, 156)
        Me.nu6.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nu6.Name = "nu6"
        Me.nu6.Size = New System.Drawing.Size(48, 20)
        Me.nu6.TabIndex = 2
        Me.nu6.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'nu5
        '
        Me.nu5.Location = New System.Drawing.Point(71, 135)
        Me.nu5.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nu5.Name = "nu5"
        Me.nu5.Size = New System.Drawing.Size(48, 20)
        Me.nu5.TabIndex = 2
        Me.nu5.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'nu7
        '
        Me.nu7.Location = New System.Drawing.Point(71, 177)
        Me.nu7.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nu7.Name = "nu7"
        Me.nu7.Size = New System.Drawing.Size(48, 20)
        Me.nu7.TabIndex = 2
        Me.nu7.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "4"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "6"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 137)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "5"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(21, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "7"
        '
        'nu8
        '
        Me.nu8.Location = New System.Drawing.Point(71, 198)
        Me.nu8.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nu8.Name = "nu8"
        Me.nu8.Size = New System.Drawing.Size(48, 20)
        Me.nu8.TabIndex = 2
        Me.nu8.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(21, 200)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "8"
        '
        'RemapTexForm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(149, 266)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nu7)
        Me.Controls.Add(Me.nu3)
        Me.Controls.Add(Me.nu5)
        Me.Controls.Add(Me.nu1)
        Me.Controls.Add(Me.nu6)
        Me.Controls.Add(Me.nu2)
        Me.Controls.Add(Me.nu4)
        Me.Controls.Add(Me.nu8)
        Me.Controls.Add(Me.nu0)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RemapTexForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Remap textures"
        CType(Me.nu0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nu4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nu6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nu5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nu7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nu8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nu0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nu1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nu2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nu3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nu4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nu6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nu5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nu7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nu8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
