''' <summary>
''' Checks the project side of the main window, and the store and registry beneath it, by clicking
''' its buttons and filling its dialogs. Each test starts on a new save folder from
''' TestFolder.NewSaveFolder, so projects saved by one test never reach another. A MainForm built
''' afterwards loads whatever the store holds on disk. A dialog is answered by queuing
''' TestFolder.AnswerNextDialog before the click that opens it, because the click blocks until the
''' modal dialog closes. Opening a second MainForm or ProjectStore on the same folder shows that
''' data was written, not just held in memory.
''' </summary>
Public Class ProjectTests

    <Fact>
    Public Sub NewProjectIsSelectedAndListedAfterRestart()
        ' The returned path is not kept, because MainForm finds the same folder itself through the
        ' settings TestFolder points at it.
        TestFolder.NewSaveFolder()
        Using form As New MainForm()
            TestFolder.AnswerNextDialog(DialogResult.OK, Sub(f)
                                                             With CType(f, AddProjectForm)
                                                                 .ProjectNameBox.Text = "Gamma"
                                                                 .DescriptionBox.Text = "third"
                                                                 ' The fields are filled before Add is clicked so
                                                                 ' that Add acts on them; the OK result set
                                                                 ' afterwards closes the dialog.
                                                                 .AddButton.PerformClick()
                                                             End With
                                                         End Sub)
            form.NewProjectButton.PerformClick()
            ' The new project becomes the selection at once, without a restart.
            Assert.Equal("Gamma", form.ProjectSelection.Text)
        End Using
        ' A second window on the same folder must list the project, so Add saved it to disk; the
        ' list holds only Gamma because the folder started empty.
        Using restarted As New MainForm()
            Assert.Equal(New String() {"Gamma"}, restarted.ProjectSelection.Items.Cast(Of String)().ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ProjectInfoShowsTheProjectAndItsRunningTask()
        Dim store As New ProjectStore(TestFolder.NewSaveFolder())
        Dim project As New Project("Alpha", "first", store)
        ' Saved before the window exists, so MainForm loads it when it is constructed.
        project.Save()
        Dim info As String = Nothing
        Using form As New MainForm()
            TestFolder.AnswerNextDialog(DialogResult.OK, Sub(f)
                                                             With CType(f, AddEntryForm)
                                                                 .UsernameBox.Text = "ann"
                                                                 .DescriptionBox.Text = "writing"
                                                                 .AddButton.PerformClick()
                                                             End With
                                                         End Sub)
            ' The entry is left running, with no stop click, so the info dialog still sees it as
            ' the running task.
            form.StartButton.PerformClick()
            ' This handler only reads the text; OK then closes the info dialog.
            TestFolder.AnswerNextDialog(DialogResult.OK, Sub(f) info = CType(f, ProjectInfoForm).TextBoxProjectInfo.Text)
            form.ProjectInfoButton.PerformClick()
        End Using
        Assert.Contains("Name: Alpha", info)
        Assert.Contains("Description: first", info)
        ' The created text is read back from the saved object, since it is filled in when the
        ' Project is built.
        Assert.Contains("Created: " & project.GetCreatedAt(), info)
        ' "writing" comes from the running entry, not from the project, so the info text includes
        ' the task.
        Assert.Contains("Description: writing", info)
    End Sub

    <Fact>
    Public Sub NewPredefinedTaskIsOfferedWhenStarting()
        Dim store As New ProjectStore(TestFolder.NewSaveFolder())
        store.SaveProject(New Project("Alpha", "first", store))
        Dim offered As String() = Nothing, text As String = Nothing
        Using form As New MainForm()
            TestFolder.AnswerNextDialog(DialogResult.OK, Sub(f)
                                                             With CType(f, AddTaskForm)
                                                                 .TaskNameBox.Text = "Review"
                                                                 .UsernameBox.Text = "bob"
                                                                 .DescriptionBox.Text = "code review"
                                                                 .AddButton.PerformClick()
                                                             End With
                                                         End Sub)
            form.NewTaskButton.PerformClick()
            ' Cancel starts no entry; the handler only captures the offered templates and picks
            ' Review, which fills the user and description boxes.
            TestFolder.AnswerNextDialog(DialogResult.Cancel, Sub(f)
                                                                 With CType(f, AddEntryForm)
                                                                     offered = .TemplateComboBox.Items.Cast(Of String)().ToArray()
                                                                     .TemplateComboBox.SelectedItem = "Review"
                                                                     text = .UsernameBox.Text & "/" & .DescriptionBox.Text
                                                                 End With
                                                             End Sub)
            form.StartButton.PerformClick()
        End Using
        ' Only Review is offered, because the new folder held no other predefined task.
        Assert.Equal(New String() {"Review"}, offered)
        Assert.Equal("bob/code review", text)
        ' GetComment returns the fourth value given to TaskDetails, a time stamp in the next test,
        ' so a task made through the dialog gets one filled in.
        Assert.NotEmpty(store.getPredefinedTasks()("Review").GetComment())
    End Sub

    <Fact>
    Public Sub StoreReadsBackWhatAnotherStoreSaved()
        Dim folder As String = TestFolder.NewSaveFolder()
        Dim first As New ProjectStore(folder)
        first.SaveProject(New Project("Alpha", "first", first, "01/02/2024 10:00"))
        ' The second save under the same name replaces the first, so reading back gives one
        ' project with the later description and created text.
        first.SaveProject(New Project("Alpha", "again", first, "01/03/2024 11:00"))
        first.SavePredefinedTask(New TaskDetails("Review", "bob", "code review", "01/02/2024 10:05"))
        ' A fresh store on the same folder has to read from disk, not from the first store's
        ' memory.
        Dim second As New ProjectStore(folder)
        Dim p As Project = second.GetProjects().Values.Single()
        Assert.Equal(New String() {"Alpha", "again", "01/03/2024 11:00"}, New String() {p.GetName(), p.GetDescription(), p.GetCreatedAt()})
        ' Predefined tasks are keyed by task name.
        Dim t As TaskDetails = second.getPredefinedTasks()("Review")
        Assert.Equal(New String() {"bob", "code review", "01/02/2024 10:05"}, New String() {t.GetOwner(), t.GetDescription(), t.GetComment()})
    End Sub

    <Fact>
    Public Sub FindProjectGivesACopy()
        Dim store As New ProjectStore(TestFolder.NewSaveFolder())
        store.SaveProject(New Project("Alpha", "first", store))
        Dim registry As New ProjectRegistry(store)
        ' Changing the returned project must not reach the registry; the second lookup still reads
        ' "first".
        registry.FindProject("Alpha").SetDescription("changed")
        Assert.Equal("first", registry.FindProject("Alpha").GetDescription())
        ' An unknown name gives Nothing rather than an exception.
        Assert.Null(registry.FindProject("Beta"))
    End Sub

    <Fact>
    Public Sub ProjectInfoWithoutProjectsIsDisabled()
        ' The dialog can be built from a registry alone, with no main window.
        Using dialog As New ProjectInfoForm(New ProjectRegistry(New ProjectStore(TestFolder.NewSaveFolder())))
            Assert.False(dialog.ComboBoxProjects.Enabled)
            Assert.False(dialog.TextBoxProjectInfo.Enabled)
            Assert.EndsWith(" - There are no available projects", dialog.Text)
        End Using
    End Sub

End Class
