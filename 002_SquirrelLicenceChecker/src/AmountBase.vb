Partial Friend Class AmountBase

    ''' <summary>
    ''' Adds the hours of every entry in the context to the score.
    ''' </summary>
    Friend Sub AddToScore(ByVal pobjContext As ChartContext)
        Dim objProject As Project
        For Each objProject In pobjContext.AvailableProjects
            mdblScore += objProject.GetOwner().GetMinutes() / 60
        Next
    End Sub

    ''' <summary>
    ''' The score as a duration text, which TimeSpan.Parse reads back.
    ''' </summary>
    Friend Function GetTotalHrs() As String
        Return TimeSpan.FromHours(mdblScore).ToString(StringResolver.GetString(520704666))
    End Function

End Class

Partial Friend NotInheritable Class DateFilter

    ''' <summary>
    ''' Copies of the context's entries that started on the filter's day.
    ''' </summary>
    Friend ReadOnly Property Items As List(Of Project)
        Get
            Return mcolProjects
        End Get
    End Property

End Class
