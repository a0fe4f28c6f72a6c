Imports System.Reflection

''' <summary>
''' Starts the program the way the application framework does, by calling MyApplication's non-public
''' OnCreateMainForm through reflection. It then reads the non-public MainForm property to check
''' that the first window lists the saved projects in order and shows the unregistered title.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartListsTheSavedProjects()
        Dim store As New ProjectStore(TestFolder.NewSaveFolder())
        store.SaveProject(New Project("Alpha", "first", store))
        store.SaveProject(New Project("Beta", "second", store))

        ' The main window as the application framework creates it at start.
        Dim app As New Global.Squirrel.LicenceChecker.My.MyApplication()
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Using form As MainForm = CType(app.GetType().GetProperty("MainForm", flags).GetValue(app), MainForm)
            Assert.Equal(New String() {"Alpha", "Beta"}, form.ProjectSelection.Items.Cast(Of String)().ToArray())
            Assert.Equal("Squirrel™ - Non enregistré", form.Text)
        End Using
    End Sub

End Class
