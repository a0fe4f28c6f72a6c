<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddPastEntryForm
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
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.DurationLabel = New System.Windows.Forms.Label()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.DescriptionBox = New System.Windows.Forms.TextBox()
        Me.ProjectLabel = New System.Windows.Forms.Label()
        Me.ProjectsBox = New System.Windows.Forms.ComboBox()
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.UsernameBox = New System.Windows.Forms.TextBox()
        Me.TaskItemsGroup = New System.Windows.Forms.GroupBox()
        Me.TaskDurationPicker = New System.Windows.Forms.DateTimePicker()
        Me.TaskDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.CancelActionButton = New System.Windows.Forms.Button()
        Me.TaskItemsGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = True
        Me.DateLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DateLabel.Location = New System.Drawing.Point(15, 93)
        Me.DateLabel.Name = "Label1"
        Me.DateLabel.Size = New System.Drawing.Size(34, 13)
        Me.DateLabel.TabIndex = 0
        Me.DateLabel.Text = "Date:"
        '
        'DurationLabel
        '
        Me.DurationLabel.AutoSize = True
        Me.DurationLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DurationLabel.Location = New System.Drawing.Point(15, 120)
        Me.DurationLabel.Name = "Label2"
        Me.DurationLabel.Size = New System.Drawing.Size(95, 13)
        Me.DurationLabel.TabIndex = 1
        Me.DurationLabel.Text = "Duration (hours):"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DescriptionLabel.Location = New System.Drawing.Point(15, 143)
        Me.DescriptionLabel.Name = "Label3"
        Me.DescriptionLabel.Size = New System.Drawing.Size(64, 13)
        Me.DescriptionLabel.TabIndex = 4
        Me.DescriptionLabel.Text = "Description:"
        '
        'DescriptionBox
        '
        Me.DescriptionBox.Location = New System.Drawing.Point(15, 159)
        Me.DescriptionBox.Name = "TextBoxDescription"
        Me.DescriptionBox.Size = New System.Drawing.Size(323, 21)
        Me.DescriptionBox.TabIndex = 5
        '
        'ProjectLabel
        '
        Me.ProjectLabel.AutoSize = True
        Me.ProjectLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ProjectLabel.Location = New System.Drawing.Point(15, 17)
        Me.ProjectLabel.Name = "Label4"
        Me.ProjectLabel.Size = New System.Drawing.Size(45, 13)
        Me.ProjectLabel.TabIndex = 6
        Me.ProjectLabel.Text = "Project:"
        '
        'ProjectsBox
        '
        Me.ProjectsBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProjectsBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ProjectsBox.FormattingEnabled = True
        Me.ProjectsBox.Location = New System.Drawing.Point(15, 33)
        Me.ProjectsBox.Name = "ComboBoxProjects"
        Me.ProjectsBox.Size = New System.Drawing.Size(324, 21)
        Me.ProjectsBox.TabIndex = 1
        '
        'UsernameLabel
        '
        Me.UsernameLabel.AutoSize = True
        Me.UsernameLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.UsernameLabel.Location = New System.Drawing.Point(15, 63)
        Me.UsernameLabel.Name = "Label5"
        Me.UsernameLabel.Size = New System.Drawing.Size(59, 13)
        Me.UsernameLabel.TabIndex = 8
        Me.UsernameLabel.Text = "Username:"
        '
        'UsernameBox
        '
        Me.UsernameBox.Location = New System.Drawing.Point(178, 60)
        Me.UsernameBox.Name = "TextBoxUsername"
        Me.UsernameBox.Size = New System.Drawing.Size(161, 21)
        Me.UsernameBox.TabIndex = 2
        '
        'TaskItemsGroup
        '
        Me.TaskItemsGroup.Controls.Add(Me.TaskDurationPicker)
        Me.TaskItemsGroup.Controls.Add(Me.TaskDatePicker)
        Me.TaskItemsGroup.Controls.Add(Me.ProjectLabel)
        Me.TaskItemsGroup.Controls.Add(Me.UsernameBox)
        Me.TaskItemsGroup.Controls.Add(Me.DateLabel)
        Me.TaskItemsGroup.Controls.Add(Me.UsernameLabel)
        Me.TaskItemsGroup.Controls.Add(Me.DurationLabel)
        Me.TaskItemsGroup.Controls.Add(Me.ProjectsBox)
        Me.TaskItemsGroup.Controls.Add(Me.DescriptionBox)
        Me.TaskItemsGroup.Controls.Add(Me.DescriptionLabel)
        Me.TaskItemsGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TaskItemsGroup.Location = New System.Drawing.Point(12, 12)
        Me.TaskItemsGroup.Name = "GroupBoxTaskItems"
        Me.TaskItemsGroup.Size = New System.Drawing.Size(353, 191)
        Me.TaskItemsGroup.TabIndex = 10
        Me.TaskItemsGroup.TabStop = False
        Me.TaskItemsGroup.Text = "Add Task Items"
        '
        'TaskDurationPicker
        '
        Me.TaskDurationPicker.CustomFormat = "HH:mm"
        Me.TaskDurationPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TaskDurationPicker.Location = New System.Drawing.Point(178, 114)
        Me.TaskDurationPicker.Name = "TaskDuration"
        Me.TaskDurationPicker.ShowUpDown = True
        Me.TaskDurationPicker.Size = New System.Drawing.Size(160, 21)
        Me.TaskDurationPicker.TabIndex = 4
        '
        'TaskDatePicker
        '
        Me.TaskDatePicker.CustomFormat = "dd/MM/yyyy"
        Me.TaskDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TaskDatePicker.Location = New System.Drawing.Point(178, 87)
        Me.TaskDatePicker.Name = "TaskDateControl"
        Me.TaskDatePicker.Size = New System.Drawing.Size(160, 21)
        Me.TaskDatePicker.TabIndex = 3
        '
        'AddButton
        '
        Me.AddButton.Enabled = False
        Me.AddButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AddButton.Location = New System.Drawing.Point(212, 209)
        Me.AddButton.Name = "ButtonAdd"
        Me.AddButton.Size = New System.Drawing.Size(75, 23)
        Me.AddButton.TabIndex = 6
        Me.AddButton.Text = "Add"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'CancelActionButton
        '
        Me.CancelActionButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelActionButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CancelActionButton.Location = New System.Drawing.Point(291, 209)
        Me.CancelActionButton.Name = "ButtonCancel"
        Me.CancelActionButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelActionButton.TabIndex = 7
        Me.CancelActionButton.Text = "Cancel"
        Me.CancelActionButton.UseVisualStyleBackColor = True
        '
        'AddPastEntryForm
        '
        Me.AcceptButton = Me.AddButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelActionButton
        Me.ClientSize = New System.Drawing.Size(375, 240)
        Me.Controls.Add(Me.CancelActionButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.TaskItemsGroup)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Squirrel_TimeManagement_Dialog_Edit_Item"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Time Management"
        Me.TaskItemsGroup.ResumeLayout(False)
        Me.TaskItemsGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents DurationLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents ProjectLabel As System.Windows.Forms.Label
    Friend WithEvents ProjectsBox As System.Windows.Forms.ComboBox
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents UsernameBox As System.Windows.Forms.TextBox
    Friend WithEvents TaskItemsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents CancelActionButton As System.Windows.Forms.Button
    Friend WithEvents TaskDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents TaskDurationPicker As System.Windows.Forms.DateTimePicker
End Class
