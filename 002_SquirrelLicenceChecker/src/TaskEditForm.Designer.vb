<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaskEditForm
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
        Me.GroupBoxTaskItems = New System.Windows.Forms.GroupBox()
        Me.TaskDuration = New System.Windows.Forms.DateTimePicker()
        Me.TaskDateControl = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxUsername = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxProjects = New System.Windows.Forms.ComboBox()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.GroupBoxTaskItems.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxTaskItems
        '
        Me.GroupBoxTaskItems.Controls.Add(Me.TaskDuration)
        Me.GroupBoxTaskItems.Controls.Add(Me.TaskDateControl)
        Me.GroupBoxTaskItems.Controls.Add(Me.Label4)
        Me.GroupBoxTaskItems.Controls.Add(Me.TextBoxUsername)
        Me.GroupBoxTaskItems.Controls.Add(Me.Label1)
        Me.GroupBoxTaskItems.Controls.Add(Me.Label5)
        Me.GroupBoxTaskItems.Controls.Add(Me.Label2)
        Me.GroupBoxTaskItems.Controls.Add(Me.ComboBoxProjects)
        Me.GroupBoxTaskItems.Controls.Add(Me.TextBoxDescription)
        Me.GroupBoxTaskItems.Controls.Add(Me.Label3)
        Me.GroupBoxTaskItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBoxTaskItems.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxTaskItems.Name = "GroupBoxTaskItems"
        Me.GroupBoxTaskItems.Size = New System.Drawing.Size(353, 191)
        Me.GroupBoxTaskItems.TabIndex = 11
        Me.GroupBoxTaskItems.TabStop = False
        Me.GroupBoxTaskItems.Text = "Task Items"
        '
        'TaskDuration
        '
        Me.TaskDuration.CustomFormat = "HH:mm"
        Me.TaskDuration.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TaskDuration.Location = New System.Drawing.Point(178, 114)
        Me.TaskDuration.Name = "TaskDuration"
        Me.TaskDuration.ShowUpDown = True
        Me.TaskDuration.Size = New System.Drawing.Size(160, 21)
        Me.TaskDuration.TabIndex = 4
        '
        'TaskDateControl
        '
        Me.TaskDateControl.CustomFormat = "yyyy-MM-dd"
        Me.TaskDateControl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TaskDateControl.Location = New System.Drawing.Point(178, 87)
        Me.TaskDateControl.Name = "TaskDateControl"
        Me.TaskDateControl.Size = New System.Drawing.Size(160, 21)
        Me.TaskDateControl.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(15, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Project:"
        '
        'TextBoxUsername
        '
        Me.TextBoxUsername.Location = New System.Drawing.Point(178, 60)
        Me.TextBoxUsername.Name = "TextBoxUsername"
        Me.TextBoxUsername.Size = New System.Drawing.Size(161, 21)
        Me.TextBoxUsername.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(15, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(15, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Caregiver:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(15, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Hours Charged to:"
        '
        'ComboBoxProjects
        '
        Me.ComboBoxProjects.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxProjects.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBoxProjects.FormattingEnabled = True
        Me.ComboBoxProjects.Location = New System.Drawing.Point(15, 33)
        Me.ComboBoxProjects.Name = "ComboBoxProjects"
        Me.ComboBoxProjects.Size = New System.Drawing.Size(324, 21)
        Me.ComboBoxProjects.TabIndex = 1
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.Location = New System.Drawing.Point(15, 159)
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.Size = New System.Drawing.Size(323, 21)
        Me.TextBoxDescription.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(15, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Description"
        '
        'ButtonOK
        '
        Me.ButtonOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonOK.Location = New System.Drawing.Point(208, 209)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 12
        Me.ButtonOK.Text = "&Submit"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonCancel.Location = New System.Drawing.Point(289, 209)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 13
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'TaskEditForm
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(376, 239)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.GroupBoxTaskItems)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddActivity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Activity"
        Me.GroupBoxTaskItems.ResumeLayout(False)
        Me.GroupBoxTaskItems.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxTaskItems As GroupBox
    Friend WithEvents TaskDuration As DateTimePicker
    Friend WithEvents TaskDateControl As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxUsername As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboBoxProjects As ComboBox
    Friend WithEvents TextBoxDescription As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ButtonOK As Button
    Friend WithEvents ButtonCancel As Button
End Class
