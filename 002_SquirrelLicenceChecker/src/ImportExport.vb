' Two small holder types: one keeps four strings fixed at construction, the other gathers projects
' into a single list that Add appends to and Count measures.
Imports System.Linq
Imports Interfaces

Friend NotInheritable Class PredefinedTask
    Implements Interfaces.IPredefinedTask

    Friend ReadOnly Property Name As String
        Get
            Return _name
        End Get
    End Property

    Friend ReadOnly Property Username As String
        Get
            Return _username
        End Get
    End Property

    Friend ReadOnly Property Description As String
        Get
            Return _description
        End Get
    End Property

    Friend ReadOnly Property Created As String
        Get
            Return _created
        End Get
    End Property

    ''' <summary>
    ''' Values are stored exactly as given, with no checks, so null or empty strings pass straight
    ''' through to the properties.
    ''' </summary>
    Friend Sub New(ByVal name As String, ByVal user As String, ByVal desc As String, ByVal creat As String)
        _name = name
        _username = user
        _description = desc
        _created = creat
    End Sub

#Region "Private variables"
    ReadOnly _name As String
    ReadOnly _username As String
    ReadOnly _description As String
    ReadOnly _created As String
#End Region
End Class

Friend NotInheritable Class ChartContext
    Implements Interfaces.IExportableProjectCollection

    ''' <summary>
    ''' Returns the live list rather than a copy, so callers that add or remove items through it
    ''' change what Count reports.
    ''' </summary>
    Friend ReadOnly Property AvailableProjects As List(Of IProject) Implements Interfaces.IExportableProjectCollection.AvailableProjects
        Get
            Return _projects
        End Get
    End Property

    ''' <summary>
    ''' No duplicate check: adding the same project twice lists it twice and raises Count by two.
    ''' </summary>
    Friend Sub Add(ByVal project As IProject) Implements Interfaces.IExportableProjectCollection.Add
        _projects.Add(project)
    End Sub

    Friend ReadOnly Property Count As Integer
        Get
            Return _projects.Count
        End Get
    End Property

    Friend Sub New()
        _projects = New List(Of Interfaces.IProject)
    End Sub

#Region "Private variables"
    ''' <summary>
    ''' Assigned once in the constructor and never replaced, so every reference obtained from
    ''' AvailableProjects stays current.
    ''' </summary>
    ReadOnly _projects As List(Of IProject)
#End Region
End Class
