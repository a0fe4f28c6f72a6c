Imports System.IO

''' <summary>
''' Keeps the projects, the predefined tasks and the timesheets as XML files in one folder. A
''' timesheet's name comes from a date and may hold "/" and ":", so all timesheets stay in one file,
''' each under its name.
''' </summary>
Friend NotInheritable Class ProjectStore
    Private pFolder As String

    Friend Sub New(ByVal aFolder As String)
        pFolder = aFolder
    End Sub

    Private Function Load(ByVal aFile As String) As XElement
        Dim path As String = System.IO.Path.Combine(pFolder, aFile)
        If File.Exists(path) Then Return XElement.Load(path)
        Return <Squirrel/>
    End Function

    Private Sub Save(ByVal aFile As String, ByVal aRoot As XElement)
        Directory.CreateDirectory(pFolder)
        aRoot.Save(Path.Combine(pFolder, aFile))
    End Sub

    Friend Function GetProjects() As Dictionary(Of String, Project)
        Dim projects As New Dictionary(Of String, Project)
        For Each item As XElement In Load("Projects.xml").<Project>
            projects(item.@Name) = New Project(item.@Name, item.@Description, Me, item.@Created)
        Next
        Return projects
    End Function

    ''' <summary>
    ''' A project saved again under the same name replaces the one saved before.
    ''' </summary>
    Friend Sub SaveProject(ByVal aProject As Project)
        Dim root As XElement = Load("Projects.xml")
        root.<Project>.Where(Function(p) p.@Name = aProject.GetName()).Remove()
        root.Add(<Project Name=<%= aProject.GetName() %> Description=<%= aProject.GetDescription() %> Created=<%= aProject.GetCreatedAt() %>/>)
        Save("Projects.xml", root)
    End Sub

    Friend Function getPredefinedTasks() As Dictionary(Of String, TaskDetails)
        Dim tasks As New Dictionary(Of String, TaskDetails)
        For Each item As XElement In Load("Tasks.xml").<Task>
            tasks(item.@Name) = New TaskDetails(item.@Name, item.@User, item.@Description, item.@Created)
        Next
        Return tasks
    End Function

    Friend Sub SavePredefinedTask(ByVal aTask As TaskDetails)
        Dim root As XElement = Load("Tasks.xml")
        root.<Task>.Where(Function(t) t.@Name = aTask.GetName()).Remove()
        root.Add(<Task Name=<%= aTask.GetName() %> User=<%= aTask.GetOwner() %> Description=<%= aTask.GetDescription() %> Created=<%= aTask.GetComment() %>/>)
        Save("Tasks.xml", root)
    End Sub

    ''' <summary>
    ''' The names of the saved timesheets, in the order they were saved.
    ''' </summary>
    Friend Function GetProjectNames() As List(Of String)
        Return Load("Timesheets.xml").<Timesheet>.Select(Function(t) t.@Name).ToList()
    End Function

    ''' <summary>
    ''' Saves the report's unmarked entries under the report's date, replacing a timesheet saved
    ''' before under that name.
    ''' </summary>
    Friend Sub SaveTimeSheet(ByVal aReport As Report)
        Dim root As XElement = Load("Timesheets.xml")
        root.<Timesheet>.Where(Function(t) t.@Name = aReport.GetDate()).Remove()
        Dim sheet As XElement = <Timesheet Name=<%= aReport.GetDate() %>/>
        Dim entry As Project
        For Each entry In aReport.GetEntries()
            If Not entry.IsMarked() Then
                Dim record As ApplicationInfo = entry.GetOwner().GetRecord()
                sheet.Add(<Entry Date=<%= record.GetTitle() %> User=<%= record.GetVersion() %> Project=<%= record.GetCompany() %>
                              Task=<%= record.GetDescription() %> Duration=<%= entry.GetOwner().GetDurationText() %>/>)
            End If
        Next
        root.Add(sheet)
        Save("Timesheets.xml", root)
    End Sub

    ''' <summary>
    ''' Rebuilds a saved timesheet; a name that is not saved gives an empty one.
    ''' </summary>
    Friend Function OpenTimeSheetFromFile(ByVal aName As String, ByVal aForm As MainForm) As Report
        Dim report As New Report(Me, aName, aForm)
        Dim projects As Dictionary(Of String, Project) = GetProjects()
        Dim project As Project
        For Each item As XElement In Load("Timesheets.xml").<Timesheet>.Where(Function(t) t.@Name = aName).<Entry>
            If projects.ContainsKey(item.@Project) Then
                project = CType(projects(item.@Project).Clone(), Project)
            Else
                project = New Project(item.@Project, String.Empty, Me)
            End If
            project.SetOwner(New TimeEntry(item.@User, item.@Task, project, item.@Date, item.@Duration))
            report.AddEntry(project)
        Next
        Return report
    End Function

    Friend Sub DeleteTimeSheetFromFile(ByVal aName As String)
        Dim root As XElement = Load("Timesheets.xml")
        root.<Timesheet>.Where(Function(t) t.@Name = aName).Remove()
        Save("Timesheets.xml", root)
    End Sub

End Class
