' Fills the first series of a chart control from a list of projects. The duration binding sums
' current-task minutes per project name. The description binding plots one point per project,
' labelled by its shortened task description. Both loops cast each element to Project, and both
' need the chart to have at least one series already.
Imports Interfaces
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting


Friend NotInheritable Class ProjectChartBinder
  ''' <summary>
  ''' The list reference is kept as given, so any changes the caller makes before a bind call appear
  ''' in that chart.
  ''' </summary>
  Private _projects As List(Of IProject)
  Friend Sub New(ByVal Projects As List(Of IProject))
    _projects = Projects
  End Sub

  Friend Sub BindDurationChart(ByVal ProjectsChart As System.Windows.Forms.DataVisualization.Charting.Chart)
    ' With an empty list the bound becomes -1, which gives zero-length arrays, so no points are
    ' bound.
    Dim iProjectCount As Integer = _projects.Count

    Dim iIterator As Integer = 0
    ' VB array bounds are upper indices, so each array has one slot per project.
    Dim sProjectNames(iProjectCount - 1) As String
    Dim dProjectTime(iProjectCount - 1) As Double

    ' An element that is an IProject of another type fails the cast to Project and throws
    ' InvalidCastException.
    For Each project As Project In _projects

      ' A repeated name adds its minutes to the first slot with that name and takes no slot.
      If sProjectNames.Contains(project.Name) Then
        ' Example: A(30), B(15), A(10) fill names {A, B} and times {40, 15}, and iIterator ends at
        ' 2.
        dProjectTime(Array.IndexOf(sProjectNames, project.Name)) += project.CurrentTask.DurationInMinutes
      Else
        sProjectNames(iIterator) = project.Name
        dProjectTime(iIterator) = project.CurrentTask.DurationInMinutes
        iIterator += 1
      End If

    Next
    ' The slots that repeated names left unused are dropped.
    ReDim Preserve sProjectNames(iIterator - 1)
    ReDim Preserve dProjectTime(iIterator - 1)

    ' X values are the names. The time array is wrapped as a single y-value set, so each point
    ' gets one Y value.
    ProjectsChart.Series(0).Points.DataBindXY(sProjectNames, New IEnumerable() {dProjectTime})
    ProjectsChart.Series(0).YValueType = ChartValueType.Double
    ProjectsChart.Series(0).IsVisibleInLegend = True
    ProjectsChart.Series(0).IsValueShownAsLabel = True
    ' The format "0" shows the axis labels as whole numbers.
    ProjectsChart.ChartAreas(0).AxisY.LabelStyle.Format = "0"

  End Sub
  ''' <summary>
  ''' Each project gets its own point, so identical descriptions are not merged, and no trimming is
  ''' needed.
  ''' </summary>
  Friend Sub BindDescriptionChart(ByVal ProjectsChart As System.Windows.Forms.DataVisualization.Charting.Chart)
    Dim iProjectCount As Integer = _projects.Count
    Dim iIterator As Integer = 0
    Dim sTaskDescriptions(iProjectCount - 1) As String
    Dim dProjectTime(iProjectCount - 1) As Double

    For Each project As Project In _projects
      ' A 25-character description becomes its first 20 characters plus "…". A description of 20
      ' characters or fewer is kept whole.
      If project.CurrentTask.Description.Length > 20 Then
        sTaskDescriptions(iIterator) = project.CurrentTask.Description.Substring(0, 20) & "…"
      Else
        sTaskDescriptions(iIterator) = project.CurrentTask.Description
      End If
      dProjectTime(iIterator) = project.CurrentTask.DurationInMinutes
      iIterator += 1

    Next

    ProjectsChart.Series(0).Points.DataBindXY(sTaskDescriptions, New IEnumerable() {dProjectTime})
    ProjectsChart.Series(0).YValueType = ChartValueType.Double
  End Sub

End Class
