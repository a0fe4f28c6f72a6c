''' <summary>
''' Collects a project name and description, and on Add builds a Project bound to the injected
''' store, saves it straight away and closes with an OK result. Add is disabled until the name box
''' has text, so an empty name can't be submitted, though a name of only spaces can. Callers read
''' the new project through GetCreatedProject once the dialog has closed. Before Add is clicked, it
''' returns Nothing.
''' </summary>
Friend NotInheritable Class AddProjectForm
    Private _createdProject As Project

    Private _store As ProjectStore

    Friend Sub New(store As ProjectStore)
        InitializeComponent()

        Font = Drawing.SystemFonts.MessageBoxFont

        AddButton.Enabled = False
        _store = store
    End Sub

    Private Sub ProjectNameBox_TextChanged(sender As Object, e As System.EventArgs) Handles ProjectNameBox.TextChanged
        If Not (ProjectNameBox.Text = String.Empty) Then
            AddButton.Enabled = True
        Else
            AddButton.Enabled = False
        End If
    End Sub

    Private Function CreateNewProject(projectName As String, description As String) As Project
        Return New Project(projectName, description, _store)
    End Function

    Friend Function GetCreatedProject() As Project
        Return _createdProject
    End Function

    Private Sub AddButton_Click(sender As Object, e As EventArgs) Handles AddButton.Click
        _createdProject = CreateNewProject(ProjectNameBox.Text, DescriptionBox.Text)
        _createdProject.Save()
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
