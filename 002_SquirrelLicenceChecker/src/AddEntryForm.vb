''' <summary>
''' Shows a dialog that collects a description and a username for a new entry in the named project.
''' The dialog can prefill both from the store's predefined task templates. The username box opens
''' with the note held in the settings, and pressing Add writes the username back, so the next
''' dialog opens with it. Add is enabled only while both boxes hold text. After an OK result,
''' callers read the entry through GetDescription, GetUsername and IsOptionChecked.
''' </summary>
Friend Class AddEntryForm
    Dim Tasks As Dictionary(Of String, TaskDetails)
    Dim Settings As AppSettings2

    Friend Sub New(ByVal projectName As String, ByVal aStore As ProjectStore, ByVal aSettings As AppSettings2)
        ' This call is required by the designer.
        InitializeComponent()
        Me.Font = System.Drawing.SystemFonts.MessageBoxFont()
        ' Add any initialization after the InitializeComponent() call.
        Me.Settings = aSettings
        Me.UsernameBox.Text = Settings.GetNote()
        Me.Text = Me.Text & ":" & projectName
        ' Add starts disabled; checkInput turns it on once both boxes hold text.
        Me.AddButton.Enabled = False
        Tasks = aStore.getPredefinedTasks()
        For Each pair As KeyValuePair(Of String, TaskDetails) In Tasks
            Me.TemplateComboBox.Items.Add(pair.Key)
        Next
        ' With no templates the combo stays empty and both boxes keep their current text.
        If Me.TemplateComboBox.Items.Count > 0 Then
            Me.TemplateComboBox.Text = Me.TemplateComboBox.Items.Item(0).ToString
        End If

    End Sub
    Friend Function GetDescription() As String
        Return Me.DescriptionBox.Text
    End Function

    Friend Function GetUsername() As String
        Return Me.UsernameBox.Text
    End Function

    Private Sub checkInput()
        ' Whitespace counts as text here, so a single space is enough to enable Add.
        If Not (Me.DescriptionBox.Text = String.Empty) And Not (Me.UsernameBox.Text = String.Empty) Then
            Me.AddButton.Enabled = True
        Else
            Me.AddButton.Enabled = False
        End If
    End Sub

    Private Sub DescriptionBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionBox.TextChanged
        checkInput()
    End Sub

    Private Sub UsernameBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsernameBox.TextChanged
        checkInput()
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        Settings.SetNote(Me.UsernameBox.Text)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub TemplateComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TemplateComboBox.SelectedIndexChanged
        If Me.TemplateComboBox.Items.Count > 0 Then
            ' The combo items are the dictionary keys, so a selected item finds its task; picking
            ' one replaces anything typed in both boxes.
            Dim ptask As TaskDetails = Me.Tasks.Item(Me.TemplateComboBox.Text.ToString)
            Me.DescriptionBox.Text = ptask.GetDescription()
            Me.UsernameBox.Text = ptask.GetOwner()
        End If
    End Sub

    Friend Function IsOptionChecked() As Boolean
        Return Me.OptionCheckBox.Checked
    End Function
End Class
