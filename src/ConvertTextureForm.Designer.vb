<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConvertTextureForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConvertTextureForm))
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbDatafile1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbDatafile2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbTexture = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.nuSlot = New System.Windows.Forms.NumericUpDown
        Me.btnDatafile1 = New System.Windows.Forms.Button
        Me.btnDatafile2 = New System.Windows.Forms.Button
        Me.btnTexture = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.nuWidth = New System.Windows.Forms.NumericUpDown
        Me.nuHeight = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.OpenDataDlg = New System.Windows.Forms.OpenFileDialog
        Me.OpenTexDlg = New System.Windows.Forms.OpenFileDialog
        Me.SaveTexDlg = New System.Windows.Forms.SaveFileDialog
        CType(Me.nuSlot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Datafile 1:"
        '
        'tbDatafile1
        '
        Me.tbDatafile1.Location = New System.Drawing.Point(73, 12)
        Me.tbDatafile1.Name = "tbDatafile1"
        Me.tbDatafile1.ReadOnly = True
        Me.tbDatafile1.Size = New System.Drawing.Size(194, 20)
        Me.tbDatafile1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Datafile 2:"
        '
        'tbDatafile2
        '
        Me.tbDatafile2.Location = New System.Drawing.Point(73, 38)
        Me.tbDatafile2.Name = "tbDatafile2"
        Me.tbDatafile2.ReadOnly = True
        Me.tbDatafile2.Size = New System.Drawing.Size(194, 20)
        Me.tbDatafile2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Texture:"
        '
        'tbTexture
        '
        Me.tbTexture.Location = New System.Drawing.Point(73, 64)
        Me.tbTexture.Name = "tbTexture"
        Me.tbTexture.ReadOnly = True
        Me.tbTexture.Size = New System.Drawing.Size(194, 20)
        Me.tbTexture.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(39, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Slot:"
        '
        'nuSlot
        '
        Me.nuSlot.Location = New System.Drawing.Point(73, 90)
        Me.nuSlot.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nuSlot.Name = "nuSlot"
        Me.nuSlot.Size = New System.Drawing.Size(50, 20)
        Me.nuSlot.TabIndex = 3
        '
        'btnDatafile1
        '
        Me.btnDatafile1.Location = New System.Drawing.Point(270, 11)
        Me.btnDatafile1.Name = "btnDatafile1"
        Me.btnDatafile1.Size = New System.Drawing.Size(27, 23)
        Me.btnDatafile1.TabIndex = 4
        Me.btnDatafile1.Text = "..."
        Me.btnDatafile1.UseVisualStyleBackColor = True
        '
        'btnDatafile2
        '
        Me.btnDatafile2.Location = New System.Drawing.Point(270, 37)
        Me.btnDatafile2.Name = "btnDatafile2"
        Me.btnDatafile2.Size = New System.Drawing.Size(27, 23)
        Me.btnDatafile2.TabIndex = 4
        Me.btnDatafile2.Text = "..."
        Me.btnDatafile2.UseVisualStyleBackColor = True
        '
        'btnTexture
        '
        Me.btnTexture.Location = New System.Drawing.Point(270, 63)
        Me.btnTexture.Name = "btnTexture"
        Me.btnTexture.Size = New System.Drawing.Size(27, 23)
        Me.btnTexture.TabIndex = 4
        Me.btnTexture.Text = "..."
        Me.btnTexture.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(225, 116)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(37, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Size:"
        '
        'nuWidth
        '
        Me.nuWidth.Location = New System.Drawing.Point(73, 116)
        Me.nuWidth.Maximum = New Decimal(New Integer() {8192, 0, 0, 0})
        Me.nuWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nuWidth.Name = "nuWidth"
        Me.nuWidth.Size = New System.Drawing.Size(50, 20)
        Me.nuWidth.TabIndex = 3
        Me.nuWidth.Value = New Decimal(New Integer() {512, 0, 0, 0})
        '
        'nuHeight
        '
        Me.nuHeight.Location = New System.Drawing.Point(140, 116)
        Me.nuHeight.Maximum = New Decimal(New Integer() {8192, 0, 0, 0})
        Me.nuHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nuHeight.Name = "nuHeight"
        Me.nuHeight.Size = New System.Drawing.Size(50, 20)
        Me.nuHeight.TabIndex = 3
        Me.nuHeight.Value = New Decimal(New Integer() {512, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(127, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "x"
        '
        'OpenDataDlg
        '
        Me.OpenDataDlg.Filter = "Datafiles|*_d.3d|3d files|*.3d"
        '
        'OpenTexDlg
        '
        Me.OpenTexDlg.Filter = resources.GetString("OpenTexDlg.Filter")
        '
        'SaveTexDlg
        '
        Me.SaveTexDlg.Filter = "BMP files|*.bmp"
        '
        'ConvertTextureForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(312, 151)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnTexture)
        Me.Controls.Add(Me.btnDatafile2)
        Me.Controls.Add(Me.btnDatafile1)
        Me.Controls.Add(Me.nuHeight)
        Me.Controls.Add(Me.nuWidth)
        Me.Controls.Add(Me.nuSlot)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbTexture)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbDatafile2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbDatafile1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConvertTextureForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Convert texture"
        CType(Me.nuSlot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbDatafile1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbDatafile2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbTexture As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nuSlot As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnDatafile1 As System.Windows.Forms.Button
    Friend WithEvents btnDatafile2 As System.Windows.Forms.Button
    Friend WithEvents btnTexture As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nuWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents OpenDataDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenTexDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveTexDlg As System.Windows.Forms.SaveFileDialog
End Class
