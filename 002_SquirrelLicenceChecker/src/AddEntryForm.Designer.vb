<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddEntryForm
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
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.UsernameBox = New System.Windows.Forms.TextBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.DescriptionBox = New System.Windows.Forms.TextBox()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.SeparatorLabel = New System.Windows.Forms.Label()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.TemplateComboBox = New System.Windows.Forms.ComboBox()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.OptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        Me.UsernameLabel.AutoSize = True
        Me.UsernameLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.UsernameLabel.Location = New System.Drawing.Point(14, 63)
        Me.UsernameLabel.Name = "Label1"
        Me.UsernameLabel.Size = New System.Drawing.Size(62, 13)
        Me.UsernameLabel.TabIndex = 0
        Me.UsernameLabel.Text = "Username:"
        '
        'UsernameBox
        '
        Me.UsernameBox.Location = New System.Drawing.Point(12, 77)
        Me.UsernameBox.Name = "TextBoxUsername"
        Me.UsernameBox.Size = New System.Drawing.Size(278, 21)
        Me.UsernameBox.TabIndex = 2
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DescriptionLabel.Location = New System.Drawing.Point(12, 101)
        Me.DescriptionLabel.Name = "Label2"
        Me.DescriptionLabel.Size = New System.Drawing.Size(64, 13)
        Me.DescriptionLabel.TabIndex = 2
        Me.DescriptionLabel.Text = "Description:"
        '
        'DescriptionBox
        '
        Me.DescriptionBox.Location = New System.Drawing.Point(12, 117)
        Me.DescriptionBox.Multiline = True
        Me.DescriptionBox.Name = "TextBoxDescription"
        Me.DescriptionBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.DescriptionBox.Size = New System.Drawing.Size(278, 74)
        Me.DescriptionBox.TabIndex = 3
        '
        'AddButton
        '
        Me.AddButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AddButton.Location = New System.Drawing.Point(134, 225)
        Me.AddButton.Name = "ButtonAdd"
        Me.AddButton.Size = New System.Drawing.Size(75, 23)
        Me.AddButton.TabIndex = 5
        Me.AddButton.Text = "Add"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CancelButton.Location = New System.Drawing.Point(214, 225)
        Me.CancelButton.Name = "ButtonCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'SeparatorLabel
        '
        Me.SeparatorLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SeparatorLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SeparatorLabel.Location = New System.Drawing.Point(12, 33)
        Me.SeparatorLabel.Name = "Label3"
        Me.SeparatorLabel.Size = New System.Drawing.Size(275, 2)
        Me.SeparatorLabel.TabIndex = 6
        Me.SeparatorLabel.Text = "Label3"
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HeaderLabel.Location = New System.Drawing.Point(14, 9)
        Me.HeaderLabel.Name = "Label4"
        Me.HeaderLabel.Size = New System.Drawing.Size(86, 13)
        Me.HeaderLabel.TabIndex = 7
        Me.HeaderLabel.Text = "Choose Service:"
        '
        'TemplateComboBox
        '
        Me.TemplateComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TemplateComboBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TemplateComboBox.FormattingEnabled = True
        Me.TemplateComboBox.Location = New System.Drawing.Point(106, 6)
        Me.TemplateComboBox.Name = "ComboBoxPredefinedTask"
        Me.TemplateComboBox.Size = New System.Drawing.Size(184, 21)
        Me.TemplateComboBox.TabIndex = 1
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HintLabel.Location = New System.Drawing.Point(14, 41)
        Me.HintLabel.Name = "Label5"
        Me.HintLabel.Size = New System.Drawing.Size(223, 13)
        Me.HintLabel.TabIndex = 9
        Me.HintLabel.Text = "Fill in your log in your username & description"
        '
        'OptionCheckBox
        '
        Me.OptionCheckBox.AutoSize = True
        Me.OptionCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OptionCheckBox.Location = New System.Drawing.Point(12, 197)
        Me.OptionCheckBox.Name = "CheckBox1"
        Me.OptionCheckBox.Size = New System.Drawing.Size(239, 18)
        Me.OptionCheckBox.TabIndex = 4
        Me.OptionCheckBox.Text = "Are you using Squirrel for Squirrel account?"
        Me.OptionCheckBox.UseVisualStyleBackColor = True
        '
        'AddEntryForm
        '
        Me.AcceptButton = Me.AddButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(301, 260)
        Me.Controls.Add(Me.OptionCheckBox)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.TemplateComboBox)
        Me.Controls.Add(Me.HeaderLabel)
        Me.Controls.Add(Me.SeparatorLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.DescriptionBox)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.UsernameBox)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormsInformationField"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New task "
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents UsernameBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents SeparatorLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents TemplateComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents OptionCheckBox As System.Windows.Forms.CheckBox
End Class
