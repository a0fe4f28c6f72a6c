''' <summary>
''' Holds a username, password and licence key and checks them in two ways. The local check compares
''' the key with a hash built from the username and password. IsLicensed uses only the online
''' verifier.
''' </summary>
Friend Class LicenceValidator
    Private username As String
    Private password As String
    Private licenceKey As String

    Friend Sub New(ByVal username As String, ByVal password As String, ByVal licenceKey As String)
        Me.username = username
        Me.password = password
        Me.licenceKey = licenceKey
    End Sub

    Friend Function MatchesLocalKey() As Boolean
        Dim checksum As New Checksum(Me.username, Me.password)
        ' Equals compares the strings exactly, so case and spaces must match.
        If Me.licenceKey.Equals(checksum.GetHash()) Then
            Return True
        End If
        Return False
    End Function

    Private Function VerifyOnline() As Boolean
        Dim verifier As New Squirrel.LicenceChecker.VerifyClient()
        Return verifier.Check(Me.licenceKey, Me.username, Me.password)
    End Function

    Friend Function IsLicensed() As Boolean
        ' IsLicensed never falls back to the local checksum match.
        If VerifyOnline() Then
            Return True
        End If
        Return False
    End Function
End Class
