<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BatchConvertObjForm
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
        Me.OK_Button = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lbModels = New System.Windows.Forms.ListBox
        Me.OpenDlg = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbGroupsGSyntax = New System.Windows.Forms.RadioButton
        Me.rbGroupsToTexSlots = New System.Windows.Forms.RadioButton
        Me.rbGroupsIgnore = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnOutput = New System.Windows.Forms.Button
        Me.tbOutput = New System.Windows.Forms.TextBox
        Me.FolderDlg = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(284, 306)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnRemove)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.lbModels)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 317)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Models"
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
        'lbModels
        '
        Me.lbModels.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbModels.FormattingEnabled = True
        Me.lbModels.IntegralHeight = False
        Me.lbModels.Location = New System.Drawing.Point(6, 48)
        Me.lbModels.Name = "lbModels"
        Me.lbModels.Size = New System.Drawing.Size(140, 259)
        Me.lbModels.TabIndex = 0
        '
        'OpenDlg
        '
        Me.OpenDlg.Filter = "Wavefront OBJ|*.obj|All files|*.*"
        Me.OpenDlg.Multiselect = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.rbGroupsGSyntax)
        Me.GroupBox5.Controls.Add(Me.rbGroupsToTexSlots)
        Me.GroupBox5.Controls.Add(Me.rbGroupsIgnore)
        Me.GroupBox5.Location = New System.Drawing.Point(170, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(181, 94)
        Me.GroupBox5.TabIndex = 12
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
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnOutput)
        Me.GroupBox2.Controls.Add(Me.tbOutput)
        Me.GroupBox2.Location = New System.Drawing.Point(170, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(181, 48)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Output"
        '
        'btnOutput
        '
        Me.btnOutput.Location = New System.Drawing.Point(148, 18)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(27, 22)
        Me.btnOutput.TabIndex = 1
        Me.btnOutput.Text = "..."
        Me.btnOutput.UseVisualStyleBackColor = True
        '
        'tbOutput
        '
        Me.tbOutput.Location = New System.Drawing.Point(6, 19)
        Me.tbOutput.Name = "tbOutput"
        Me.tbOutput.ReadOnly = True
        Me.tbOutput.Size = New System.Drawing.Size(141, 20)
        Me.tbOutput.TabIndex = 0
        '
        'FolderDlg
        '
        Me.FolderDlg.Description = "Output directory for .3d files:"
        '
        'BatchConvertObjForm
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(363, 341)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.OK_Button)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(358, 236)
        Me.Name = "BatchConvertObjForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Batch convert .OBJ to .3D"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lbModels As System.Windows.Forms.ListBox
    Friend WithEvents OpenDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbGroupsGSyntax As System.Windows.Forms.RadioButton
    Friend WithEvents rbGroupsToTexSlots As System.Windows.Forms.RadioButton
    Friend WithEvents rbGroupsIgnore As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOutput As System.Windows.Forms.Button
    Friend WithEvents tbOutput As System.Windows.Forms.TextBox
    Friend WithEvents FolderDlg As System.Windows.Forms.FolderBrowserDialog

End Class
