Imports Interfaces

''' <summary>
''' Fills a ListView with one project's timesheet rows and keeps the total time text.
''' </summary>
Friend NotInheritable Class TimesheetReport
    Implements IDisposable

    Private lvHandler As TimesheetListBinder
    Private individualProjectCB As ComboBox
    Private theGrid As ListView
    Private Plotter As DataVisualization.Charting.Chart
    Private totalTime As String
    Private disposedValue As Boolean

    Friend Sub New(ByVal grid As ListView, ByVal cb As ComboBox, ByVal ch As DataVisualization.Charting.Chart)
        lvHandler = New TimesheetListBinder(grid)
        theGrid = grid
        individualProjectCB = cb
        Plotter = ch
    End Sub

    Friend Sub Refresh(ByVal timesheet As ITimesheet, ByVal curProj As IExportableProjectCollection)
        UpdateList(timesheet)
        UpdateTotal(curProj)
    End Sub

    Private Sub UpdateTotal(ByVal curProj As IExportableProjectCollection)
        ' A new pie chart is built on each refresh, and the total text is taken from it.
        Dim plot = New ChartOverview(curProj, Plotter, PlotterType.Pie)
        totalTime = "Total Time: " + plot.Total
    End Sub

    ''' <summary>
    ''' Returns Nothing until Refresh has run at least once.
    ''' </summary>
    Friend Function GetTotalText() As String
        Return totalTime
    End Function

    Private Sub UpdateList(ByVal timesheet As ITimesheet)
        ' The binder reloads every row from the timesheet before filtering.
        lvHandler.UpdateData(timesheet)
        For Each item As ListViewItem In theGrid.Items
            ' The third column holds the project name; rows naming another project are removed.
            If item.SubItems(2).Text <> individualProjectCB.Text Then
                theGrid.Items.RemoveAt(item.Index)
            End If
        Next
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Sub ReleaseResources(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in ReleaseResources(disposing As Boolean) above.
        ReleaseResources(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
