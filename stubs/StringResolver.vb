' Stand-in for the original build's decoder of its hidden strings. It decodes nothing: every id
' gives String.Empty (see the README).
Friend NotInheritable Class StringResolver

    Friend Shared Function GetString(ByVal id As Integer) As String
        Return String.Empty
    End Function

End Class
