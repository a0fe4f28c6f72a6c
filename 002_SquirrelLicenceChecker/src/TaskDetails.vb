''' <summary>Container for the details of a task</summary>
Friend NotInheritable Class TaskDetails

#Region "Private members"

    ''' <summary>
    ''' These fields are set only by the constructor and have no setters, so a TaskDetails never
    ''' changes. Values are stored as passed, with no checks.
    ''' </summary>
    Private _name As String
    Private _owner As String
    Private _description As String
    Private _comment As String

#End Region

#Region "Constructors"

    ''' <summary>TaskDetails constructor</summary>
    Friend Sub New(name As String, owner As String, description As String, comment As String)
        _name = name
        _owner = owner
        _description = description
        _comment = comment
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>Gets the task name</summary>
    Friend Function GetName() As String
        Return _name
    End Function

    ''' <summary>Gets the owner</summary>
    Friend Function GetOwner() As String
        Return _owner
    End Function

    ''' <summary>Gets the description</summary>
    Friend Function GetDescription() As String
        Return _description
    End Function

    ''' <summary>Gets the comment</summary>
    Friend Function GetComment() As String
        Return _comment
    End Function

#End Region

End Class
