<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProjectExportForm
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
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ProjectComboBox = New System.Windows.Forms.ComboBox()
        Me.ProjectGroupBox = New System.Windows.Forms.GroupBox()
        Me.ProjectGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExportButton
        '
        Me.ExportButton.Enabled = False
        Me.ExportButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ExportButton.Location = New System.Drawing.Point(107, 109)
        Me.ExportButton.Name = "ButtonExport"
        Me.ExportButton.Size = New System.Drawing.Size(75, 23)
        Me.ExportButton.TabIndex = 0
        Me.ExportButton.Text = "Export"
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CloseButton.Location = New System.Drawing.Point(188, 109)
        Me.CloseButton.Name = "ButtonClose"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ProjectComboBox
        '
        Me.ProjectComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProjectComboBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ProjectComboBox.FormattingEnabled = True
        Me.ProjectComboBox.Location = New System.Drawing.Point(6, 20)
        Me.ProjectComboBox.Name = "ComboBoxProjects"
        Me.ProjectComboBox.Size = New System.Drawing.Size(240, 21)
        Me.ProjectComboBox.TabIndex = 2
        '
        'ProjectGroupBox
        '
        Me.ProjectGroupBox.Controls.Add(Me.ProjectComboBox)
        Me.ProjectGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ProjectGroupBox.Location = New System.Drawing.Point(11, 13)
        Me.ProjectGroupBox.Name = "GroupBox1"
        Me.ProjectGroupBox.Size = New System.Drawing.Size(252, 90)
        Me.ProjectGroupBox.TabIndex = 3
        Me.ProjectGroupBox.TabStop = False
        Me.ProjectGroupBox.Text = "Select Project to export"
        '
        'ProjectExportForm
        '
        Me.AcceptButton = Me.CloseButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(275, 142)
        Me.Controls.Add(Me.ProjectGroupBox)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ExportButton)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormsExportToFile"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export to file"
        Me.ProjectGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ProjectComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ProjectGroupBox As System.Windows.Forms.GroupBox
End Class
