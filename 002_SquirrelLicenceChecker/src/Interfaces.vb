Namespace Global.Interfaces

    ''' <summary>A project as the other screens see it.</summary>
    Friend Interface IProject
        ReadOnly Property Name As String
        ReadOnly Property Description As String
        ReadOnly Property Created As String
        ReadOnly Property CurrentTask As ITask
        Function Clone() As Object
    End Interface

    ''' <summary>A timed task as the other screens see it.</summary>
    Friend Interface ITask
        ReadOnly Property TaskDate As String
        ReadOnly Property Description As String
        ReadOnly Property DurationInMinutes As Double
    End Interface

    Friend Interface IStorage
        Function LoadAllProjects() As Dictionary(Of String, IProject)
    End Interface

    ''' <summary>The main window as the other screens see it.</summary>
    Friend Interface ISquirrel
        ReadOnly Property ProjectList As ComboBox
        Sub SetTitleText(ByVal text As String)
    End Interface

    Friend Interface IExportableProjectCollection
        ReadOnly Property AvailableProjects As List(Of IProject)
        Sub Add(ByVal project As IProject)
    End Interface

    Friend Interface IPredefinedTask
    End Interface

End Namespace
