<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddTaskForm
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
        Me.TaskNameLabel = New System.Windows.Forms.Label()
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.TaskNameBox = New System.Windows.Forms.TextBox()
        Me.UsernameBox = New System.Windows.Forms.TextBox()
        Me.DescriptionBox = New System.Windows.Forms.TextBox()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TaskNameLabel
        '
        Me.TaskNameLabel.AutoSize = True
        Me.TaskNameLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TaskNameLabel.Location = New System.Drawing.Point(16, 14)
        Me.TaskNameLabel.Name = "Label1"
        Me.TaskNameLabel.Size = New System.Drawing.Size(65, 13)
        Me.TaskNameLabel.TabIndex = 0
        Me.TaskNameLabel.Text = "Task name:"
        '
        'UsernameLabel
        '
        Me.UsernameLabel.AutoSize = True
        Me.UsernameLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.UsernameLabel.Location = New System.Drawing.Point(19, 38)
        Me.UsernameLabel.Name = "Label2"
        Me.UsernameLabel.Size = New System.Drawing.Size(62, 13)
        Me.UsernameLabel.TabIndex = 1
        Me.UsernameLabel.Text = "Username:"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DescriptionLabel.Location = New System.Drawing.Point(16, 63)
        Me.DescriptionLabel.Name = "Label3"
        Me.DescriptionLabel.Size = New System.Drawing.Size(64, 13)
        Me.DescriptionLabel.TabIndex = 2
        Me.DescriptionLabel.Text = "Description:"
        '
        'TaskNameBox
        '
        Me.TaskNameBox.Location = New System.Drawing.Point(78, 11)
        Me.TaskNameBox.Name = "TextBoxTaskName"
        Me.TaskNameBox.Size = New System.Drawing.Size(212, 21)
        Me.TaskNameBox.TabIndex = 1
        '
        'UsernameBox
        '
        Me.UsernameBox.Location = New System.Drawing.Point(78, 35)
        Me.UsernameBox.Name = "TextBoxUsername"
        Me.UsernameBox.Size = New System.Drawing.Size(212, 21)
        Me.UsernameBox.TabIndex = 2
        '
        'DescriptionBox
        '
        Me.DescriptionBox.Location = New System.Drawing.Point(78, 60)
        Me.DescriptionBox.Multiline = True
        Me.DescriptionBox.Name = "TextBoxDescription"
        Me.DescriptionBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.DescriptionBox.Size = New System.Drawing.Size(212, 71)
        Me.DescriptionBox.TabIndex = 3
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CancelButton.Location = New System.Drawing.Point(215, 137)
        Me.CancelButton.Name = "ButtonCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 5
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'AddButton
        '
        Me.AddButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AddButton.Location = New System.Drawing.Point(134, 137)
        Me.AddButton.Name = "ButtonAdd"
        Me.AddButton.Size = New System.Drawing.Size(75, 23)
        Me.AddButton.TabIndex = 4
        Me.AddButton.Text = "Add"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'AddTaskForm
        '
        Me.AcceptButton = Me.AddButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(303, 171)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.DescriptionBox)
        Me.Controls.Add(Me.UsernameBox)
        Me.Controls.Add(Me.TaskNameBox)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Controls.Add(Me.TaskNameLabel)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChildTaskDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Task"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TaskNameLabel As System.Windows.Forms.Label
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents TaskNameBox As System.Windows.Forms.TextBox
    Friend WithEvents UsernameBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
End Class
