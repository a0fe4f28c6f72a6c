''' <summary>
''' Keeps the product registration in the user's settings and gives it back for the start-up check.
''' </summary>
Friend NotInheritable Class RegistrationStore

    Friend Sub SetOptionAdjust(ByVal aCode As String, ByVal aName As String, ByVal aEmail As String)
        AppSettings.Settings.RegistrationCode = aCode
        AppSettings.Settings.RegistrationName = aName
        AppSettings.Settings.RegistrationEmail = aEmail
        AppSettings.Settings.Save()
    End Sub

    ''' <summary>
    ''' A validator over the kept registration, or Nothing when none was kept.
    ''' </summary>
    Friend Function GetValidator() As LicenceValidator
        If AppSettings.Settings.RegistrationCode = String.Empty Then Return Nothing
        Return New LicenceValidator(AppSettings.Settings.RegistrationName, AppSettings.Settings.RegistrationEmail, AppSettings.Settings.RegistrationCode)
    End Function

End Class
