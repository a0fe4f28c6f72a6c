' Scores and filters projects held in a ChartContext. AmountBase keeps a score that starts at zero
' and, when given a context, is fed it through AddToScore. DateFilter keeps clones of the
' context's projects whose owner date text matches a given day. ItemCopier then clones that
' filter's Items into a fresh context and scores it. ItemFilter keeps the projects with a given
' name and exports them through ReportWriter.
Partial Friend Class AmountBase

    Private mdblScore As Double

    ''' <summary>
    ''' Score is zeroed before AddToScore runs, so that call always starts from zero.
    ''' </summary>
    Friend Sub New(ByVal pobjContext As ChartContext)
        mdblScore = 0
        AddToScore(pobjContext)
    End Sub

    Friend Sub New()
        mdblScore = 0
    End Sub

End Class

Friend NotInheritable Class ItemFilter

    Private mcolProjects As ChartContext

    Friend Sub New(ByVal sProjects As ChartContext, ByVal sTitle As String)

        ' A fresh context receives the matches, leaving the caller's context unchanged; if no
        ' project has the given name it stays empty.
        mcolProjects = New ChartContext

        Dim objProject As Project

        For Each objProject In sProjects.AvailableProjects
            If objProject.GetName() = sTitle Then mcolProjects.Add(objProject)
        Next
    End Sub

    ''' <summary>
    ''' Writes the kept projects in the label's format; other formats write nothing.
    ''' </summary>
    Friend Sub writeToFile(ByVal label As PeriodLabel, ByVal path As String)
        Dim writer As New Report.ReportWriter()
        Select Case label.GetFormat()
            Case ExportFormat.Xlsx, ExportFormat.Xls
                writer.Write(path, mcolProjects)
            Case ExportFormat.Csv
                writer.WriteText(path, mcolProjects)
        End Select
    End Sub

End Class

Friend NotInheritable Class ItemCopier
    Inherits AmountBase

    Private mobjDateFilter As DateFilter

    Friend Sub New(ByVal pobjDateFilter As DateFilter)

        mobjDateFilter = pobjDateFilter

        Dim objContext As New ChartContext
        Dim objProject As Project

        For Each objProject In mobjDateFilter.Items
            objContext.Add(CType(objProject.Clone(), Project))
        Next
        ' The implicit parameterless base constructor has already zeroed the score, so scoring
        ' starts from zero on the cloned projects.
        Call Me.AddToScore(objContext)
    End Sub

End Class

Partial Friend NotInheritable Class DateFilter

    Private mcolProjects As List(Of Project)
    Private mobjContext As ChartContext

    Friend Sub New(ByVal pdtDate As DateTime, ByVal pobjContext As ChartContext)

        mcolProjects = New List(Of Project)
        mobjContext = pobjContext

        Dim objProject As Project

        For Each objProject In pobjContext.AvailableProjects
            ' Only the date part of pdtDate is formatted, so any time of day on that day matches.
            If objProject.GetOwner().GetDateText() = pdtDate.ToString("yyyy/MM/dd") Then
                mcolProjects.Add(CType(objProject.Clone(), Project))
            End If
        Next
    End Sub

End Class
