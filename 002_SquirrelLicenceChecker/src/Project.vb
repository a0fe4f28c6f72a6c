''' <summary>Container for a project</summary>
Friend NotInheritable Class Project
    Implements ICloneable, Interfaces.IProject

#Region "Property Declarations"

    Private _projectName As String
    Private _addedTimeStamp As String
    Private _description As String
    ''' <summary>
    ''' Stays Nothing until SetOwner is called. CurrentTask hands it out as the project's current
    ''' task.
    ''' </summary>
    Private _owner As TimeEntry
    Private _store As ProjectStore
    ''' <summary>
    ''' Neither constructor sets this, so every project starts unmarked (False).
    ''' </summary>
    Private _marked As Boolean

#End Region

#Region "Constructor"

    ''' <summary>Project constructor for new project</summary>
    Friend Sub New(projectName As String, description As String, store As ProjectStore)
        _projectName = projectName
        _description = description
        ' The stamp has minute precision in local time. The second constructor instead keeps a
        ' given stamp as-is, without parsing or checking it.
        _addedTimeStamp = DateTime.Now.ToString("MM/dd/yyyy HH:mm")
        _store = store
    End Sub

    ''' <summary>Project constructor (includes time stamp)</summary>
    Friend Sub New(projectName As String, description As String, store As ProjectStore, timeStamp As String)
        _projectName = projectName
        _description = description
        _addedTimeStamp = timeStamp
        _store = store
    End Sub
#End Region

#Region "Public methods"

    ''' <summary>Sets project description</summary>
    Friend Sub SetDescription(description As String)
        _description = description
    End Sub

    ''' <summary>Saves the project to the store</summary>
    Friend Sub Save()
        ' The object itself is handed over. If the project was built with a Nothing store, this
        ' throws a NullReferenceException.
        _store.SaveProject(Me)
    End Sub

    ''' <summary>Sets owner</summary>
    Friend Sub SetOwner(owner As TimeEntry)
        _owner = owner
    End Sub

    ''' <summary>Gets owner</summary>
    Friend Function GetOwner() As TimeEntry
        Return _owner
    End Function

    ''' <summary>Gets project description</summary>
    Friend Function GetDescription() As String
        Return _description
    End Function

    ''' <summary>Gets project name</summary>
    Friend Function GetName() As String
        Return _projectName
    End Function

    ''' <summary>Gets creation time stamp</summary>
    Friend Function GetCreatedAt() As String
        Return _addedTimeStamp
    End Function

    ''' <summary>Returns true if the project is marked</summary>
    Friend Function IsMarked() As Boolean
        Return _marked
    End Function

    ''' <summary>Sets marked state</summary>
    Friend Sub SetMarked(marked As Boolean)
        _marked = marked
    End Sub

    ''' <summary>Creates a copy</summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone, Interfaces.IProject.Clone
        ' MemberwiseClone makes a shallow copy. The copy gets its own name, description, stamp and
        ' marked flag, so SetMarked or SetDescription on a clone leaves the original alone.
        ' However, it shares the same owner TimeEntry and store references, so changes made
        ' through the owner object show up in both.
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' Each interface property only forwards to its getter, so both ways of reading a project
    ''' return the same fields.
    ''' </summary>
    Friend ReadOnly Property Name As String Implements Interfaces.IProject.Name
        Get
            Return GetName()
        End Get
    End Property

    Friend ReadOnly Property Description As String Implements Interfaces.IProject.Description
        Get
            Return GetDescription()
        End Get
    End Property

    Friend ReadOnly Property Created As String Implements Interfaces.IProject.Created
        Get
            Return GetCreatedAt()
        End Get
    End Property

    ''' <summary>The owner is the project's current task</summary>
    Friend ReadOnly Property CurrentTask As Interfaces.ITask Implements Interfaces.IProject.CurrentTask
        Get
            Return GetOwner()
        End Get
    End Property

#End Region

End Class
