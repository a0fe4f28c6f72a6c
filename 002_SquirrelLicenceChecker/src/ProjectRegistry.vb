''' <summary>Container for a collection of projects</summary>
Friend NotInheritable Class ProjectRegistry

#Region "Private members"

    Private _projects As Dictionary(Of String, Project)
    Private _store As ProjectStore

#End Region

#Region "Constructors"

    Friend Sub New(store As ProjectStore)
        ' When the store already has projects, the dictionary it returns is used directly.
        ' Otherwise a new empty one is created.
        If store.GetProjects().Count > 0 Then
            _projects = store.GetProjects()
        Else
            _projects = New Dictionary(Of String, Project)
        End If

        _store = store
    End Sub

#End Region

#Region "Public Methods"

    Friend Sub AddProject(newProject As Project, form As MainForm)
        ' A duplicate name makes Dictionary.Add throw before the combo box is touched, so neither
        ' the dictionary nor the list changes.
        _projects.Add(newProject.GetName, newProject)
        form.ProjectSelection.Items.Add(newProject.GetName)

        'If any items exist, select the last one added
        If form.ProjectSelection.Items.Count > 0 Then
            ' Setting Text to the last item's string puts that name in the combo box's displayed
            ' selection.
            form.ProjectSelection.Text = form.ProjectSelection.Items(form.ProjectSelection.Items.Count - 1).ToString()
        End If
    End Sub

    Friend Function FindProject(projectName As String) As Project
        If _projects.ContainsKey(projectName) Then
            ' Callers get a shallow clone, so marking or re-describing it doesn't change the
            ' registered entry. An unknown name returns Nothing.
            Return _projects(projectName).Clone
        Else
            Return Nothing
        End If
    End Function

    Friend Function GetProjects() As Dictionary(Of String, Project)
        ' The live dictionary is returned, not a copy, so callers can change the registry's
        ' contents.
        Return _projects
    End Function

    Friend Function GetProjectCount() As Integer
        Return (_projects.Count)
    End Function

#End Region

End Class
