<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegisterForm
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
        Me.DetailsGroupBox = New System.Windows.Forms.GroupBox()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.EmailLabel = New System.Windows.Forms.Label()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.RegisterButton = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.BuyButton = New System.Windows.Forms.Button()
        Me.DetailsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'DetailsGroupBox
        '
        Me.DetailsGroupBox.Controls.Add(Me.EmailTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.EmailLabel)
        Me.DetailsGroupBox.Controls.Add(Me.CodeTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.NameTextBox)
        Me.DetailsGroupBox.Controls.Add(Me.CodeLabel)
        Me.DetailsGroupBox.Controls.Add(Me.NameLabel)
        Me.DetailsGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DetailsGroupBox.Location = New System.Drawing.Point(13, 13)
        Me.DetailsGroupBox.Name = "GroupBox1"
        Me.DetailsGroupBox.Size = New System.Drawing.Size(285, 128)
        Me.DetailsGroupBox.TabIndex = 0
        Me.DetailsGroupBox.TabStop = False
        Me.DetailsGroupBox.Text = "Informations client"
        '
        'EmailTextBox
        '
        Me.EmailTextBox.Location = New System.Drawing.Point(61, 59)
        Me.EmailTextBox.Name = "TextBoxCode"
        Me.EmailTextBox.Size = New System.Drawing.Size(193, 21)
        Me.EmailTextBox.TabIndex = 2
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.EmailLabel.Location = New System.Drawing.Point(17, 62)
        Me.EmailLabel.Name = "Label1"
        Me.EmailLabel.Size = New System.Drawing.Size(35, 13)
        Me.EmailLabel.TabIndex = 4
        Me.EmailLabel.Text = "Label1"
        '
        'CodeTextBox
        '
        Me.CodeTextBox.Location = New System.Drawing.Point(61, 86)
        Me.CodeTextBox.Name = "TextBoxName"
        Me.CodeTextBox.Size = New System.Drawing.Size(193, 21)
        Me.CodeTextBox.TabIndex = 3
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(61, 32)
        Me.NameTextBox.Name = "TextBoxEmail"
        Me.NameTextBox.Size = New System.Drawing.Size(193, 21)
        Me.NameTextBox.TabIndex = 1
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CodeLabel.Location = New System.Drawing.Point(17, 89)
        Me.CodeLabel.Name = "Label3"
        Me.CodeLabel.Size = New System.Drawing.Size(36, 13)
        Me.CodeLabel.TabIndex = 1
        Me.CodeLabel.Text = "Nom :"
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NameLabel.Location = New System.Drawing.Point(17, 35)
        Me.NameLabel.Name = "Label2"
        Me.NameLabel.Size = New System.Drawing.Size(38, 13)
        Me.NameLabel.TabIndex = 0
        Me.NameLabel.Text = "Email :"
        '
        'RegisterButton
        '
        Me.RegisterButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RegisterButton.Location = New System.Drawing.Point(304, 19)
        Me.RegisterButton.Name = "ButtonRegister"
        Me.RegisterButton.Size = New System.Drawing.Size(75, 23)
        Me.RegisterButton.TabIndex = 4
        Me.RegisterButton.Text = "Activer"
        Me.RegisterButton.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonCancel.Location = New System.Drawing.Point(304, 48)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 5
        Me.ButtonCancel.Text = "Annuler"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'BuyButton
        '
        Me.BuyButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BuyButton.Location = New System.Drawing.Point(304, 118)
        Me.BuyButton.Name = "ButtonBuy"
        Me.BuyButton.Size = New System.Drawing.Size(75, 23)
        Me.BuyButton.TabIndex = 7
        Me.BuyButton.Text = "Acheter"
        Me.BuyButton.UseVisualStyleBackColor = True
        '
        'RegisterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(385, 154)
        Me.Controls.Add(Me.BuyButton)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.RegisterButton)
        Me.Controls.Add(Me.DetailsGroupBox)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ScanForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Squirrel™ - Enregistrement rapide en ligne"
        Me.DetailsGroupBox.ResumeLayout(False)
        Me.DetailsGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DetailsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RegisterButton As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents BuyButton As System.Windows.Forms.Button
End Class
