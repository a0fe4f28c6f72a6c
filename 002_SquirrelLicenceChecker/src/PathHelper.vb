''' <summary>
''' Builds paths by appending resolved suffixes to a root made from an environment variable.
''' </summary>
Friend Module PathHelper

#Region "AppDataRoot(..)"

    Friend Function AppDataRoot() As String
        ' If the variable is unset, GetEnvironmentVariable returns Nothing, and the root is just
        ' the suffix.
        Return Environment.GetEnvironmentVariable(StringResolver.GetString(520703709)) & StringResolver.GetString(520703695)
    End Function

#End Region

#Region "Paths(..)"

    Friend Function SettingsPath() As String
        Return AppDataRoot() & StringResolver.GetString(520703679)
    End Function

    Friend Function CachePath() As String
        Return AppDataRoot() & StringResolver.GetString(520703635)
    End Function

    Friend Function LogPath() As String
        Return AppDataRoot() & StringResolver.GetString(520703646)
    End Function

#End Region

End Module
