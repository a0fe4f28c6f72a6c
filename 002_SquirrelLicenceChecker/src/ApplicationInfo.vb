''' <summary>
''' Holds four descriptive strings for the application: title, version, company and description.
''' They are set once through the constructor, and each getter returns its stored value unchanged,
''' with no validation or defaults.
''' </summary>
Friend NotInheritable Class ApplicationInfo

    Private msTitle As String
    Private msVersion As String
    Private msCompany As String
    Private msDescription As String

    Friend Sub New(ByVal sTitle As String, ByVal sVersion As String, ByVal sCompany As String, ByVal sDescription As String)
        msTitle = sTitle
        msVersion = sVersion
        msCompany = sCompany
        msDescription = sDescription
    End Sub

    Friend Function GetTitle() As String
        Return msTitle
    End Function

    Friend Function GetVersion() As String
        Return msVersion
    End Function

    Friend Function GetCompany() As String
        Return msCompany
    End Function

    Friend Function GetDescription() As String
        Return msDescription
    End Function

End Class
