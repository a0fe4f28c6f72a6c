' Keeps projects in memory in a dictionary keyed by name, filled once from the given storage.
' GetProject returns a clone of an entry, but GetProjects returns the dictionary itself, so
' changes made through it reach the stored entries. AddProject updates both the dictionary and the
' caller's project list.
Imports Interfaces
Friend NotInheritable Class ProjectRepository
    Private projectDictionary As Dictionary(Of String, IProject)
    Private datasource As IStorage

    Friend Sub New(ByVal source As IStorage)
        ' LoadAllProjects is called twice, and the dictionary kept is the result of the second
        ' call.
        If source.LoadAllProjects.Count > 0 Then
            projectDictionary = source.LoadAllProjects
        Else
            projectDictionary = New Dictionary(Of String, IProject)
        End If
        datasource = source
    End Sub

    Friend Sub AddProject(ByVal proj As IProject, ByVal parent As ISquirrel)
        ' A name already present makes Dictionary.Add throw before the UI list is touched.
        projectDictionary.Add(proj.Name, proj)
        parent.ProjectList.Items.Add(proj.Name)
        ' The list always has at least one item after the add, so the just-added last item becomes
        ' the selected text.
        If parent.ProjectList.Items.Count > 0 Then
            parent.ProjectList.Text = parent.ProjectList.Items(parent.ProjectList.Items.Count - 1).ToString
        End If
    End Sub

    Friend Function GetProject(ByVal name As String) As IProject
        If projectDictionary.ContainsKey(name) Then
            Return CType(projectDictionary(name).Clone, IProject)
        Else
            Return Nothing
        End If
    End Function

    Friend Function GetProjects() As Dictionary(Of String, IProject)
        Return projectDictionary
    End Function

    Friend Function GetProjectCount() As Integer
        Return projectDictionary.Count
    End Function
End Class
