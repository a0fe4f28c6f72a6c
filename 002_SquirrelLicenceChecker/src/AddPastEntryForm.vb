Friend Class AddPastEntryForm

#Region " Private Members "

    '/// <summary>
    '/// Represents the projects manager.
    '/// </summary>
    Private projectManager As ProjectRegistry


    '/// <summary>
    '/// Represents the task item inputted via this dialog.
    '/// </summary>
    Private newTask As TimeEntry

    '/// <summary>
    '/// Represents the selected project with the added task item.
    '/// </summary>
    Private selectedProject As Project

    Private settings As AppSettings2

#End Region

#Region " Constructors "

    '/// <summary>
    '/// Direct constructor assigns form attributes (controls) appropriately.
    '/// </summary>
    Friend Sub New(projects As ProjectRegistry, userSettings As AppSettings2)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Font = System.Drawing.SystemFonts.MessageBoxFont
        settings = userSettings
        Me.UsernameBox.Text = settings.GetNote()
        If projects.GetProjectCount() > 0 Then
            projectManager = projects
            Dim projectItem As KeyValuePair(Of String, Project)
            For Each projectItem In projectManager.GetProjects()
                Me.ProjectsBox.Items.Add(projectItem.Key) ' Populate the combo box with the associated project items
            Next
            Me.ProjectsBox.Text = Me.ProjectsBox.Items(0).ToString
            Me.TaskDurationPicker.Value = Date.Now.Date
        Else
            Me.TaskItemsGroup.Enabled = False
        End If
    End Sub

#End Region

#Region " Public Methods "

    Friend Function GetNewTask() As TimeEntry
        Return newTask
    End Function

    Friend Function CloneSelectedProject() As Project
        Return CType(selectedProject.Clone, Project)
    End Function

#End Region

#Region " Private Methods "

#Region " Event Handlers "

    Private Sub ValidateInputs() Handles DescriptionBox.TextChanged, UsernameBox.TextChanged
        ' Check if the description & username are empty, and if so disable the OK button.
        If (Me.DescriptionBox.Text <> String.Empty) And (Me.UsernameBox.Text <> String.Empty) Then
            Me.AddButton.Enabled = True
        Else
            Me.AddButton.Enabled = False
        End If
    End Sub

    '/// <summary>
    '/// Fires when the user presses the Add button subsequently adding the new task item
    '/// to the user specified project.
    '/// </summary>
    Private Sub AddButton_Click(sender As Object, e As EventArgs) Handles AddButton.Click

        Dim project As Project
        project = projectManager.FindProject(ProjectsBox.Text)
        ' Create the task item and add it to the selected project.
        newTask = New TimeEntry(UsernameBox.Text, DescriptionBox.Text, project, Me.TaskDatePicker.Value.ToString(StringResolver.GetString(520704443)), TimeSpan.Parse(Me.TaskDurationPicker.Text).ToString(StringResolver.GetString(520704666)))
        selectedProject = project
        selectedProject.SetOwner(newTask)

        ' Store the username in the settings.
        settings.SetNote(UsernameBox.Text)

        ' Set the dialog result in order to exit the form and updates its visual items.
        Me.DialogResult = DialogResult.OK

    End Sub

#End Region

#End Region

End Class
