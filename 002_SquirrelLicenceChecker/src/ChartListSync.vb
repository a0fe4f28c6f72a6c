Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Fills the list from a report, filters it by the combobox text, and keeps the chart title for
''' GetSummary.
''' </summary>
Friend NotInheritable Class ChartListSync
    Implements IDisposable
#Region "Fields"
    Private lvController As ListViewController

    Private cmbProjects As ComboBox
    Private lvEntries As ListView
    Private chrEntries As System.Windows.Forms.DataVisualization.Charting.Chart
    Private summary As String
    Private disposedValue As Boolean ' To detect redundant calls
#End Region

#Region "Sub"

    ''' <summary>
    ''' Constructor.
    ''' </summary>
    ''' <param name="lv">The listview used to display a listing of items.</param>
    ''' <param name="cmb">The combobox whose text selects the items to keep.</param>
    ''' <param name="chr">The chart to draw on.</param>
    Friend Sub New(ByVal lv As ListView, ByVal cmb As ComboBox, ByVal chr As System.Windows.Forms.DataVisualization.Charting.Chart)
        ' The controller and lvEntries wrap the same ListView, so the rows ShowReport adds are the
        ' rows the filter trims.
        lvController = New ListViewController(lv)
        lvEntries = lv
        cmbProjects = cmb
        chrEntries = chr
    End Sub


    Friend Sub Refresh(ByVal report As Report, ByVal context As ChartContext)
        Refresh(report)
        Refresh(context)
    End Sub

    Private Sub Refresh(ByVal context As ChartContext)
        ' The presenter draws the context on the chart and gives the total for the title, which is
        ' rebuilt on every call.
        Dim presenter As ChartPresenter = New ChartPresenter(context, chrEntries, ChartKind.Productivity_KnowHow)
        summary = StringResolver.GetString(520700786) & presenter.GetTotalHrs()
    End Sub

    ''' <summary>
    ''' Returns Nothing until Refresh has run at least once.
    ''' </summary>
    Friend Function GetSummary() As String
        Return summary
    End Function

    ''' <summary>
    ''' Lists the report's items and keeps only those whose third column matches the combobox text.
    ''' </summary>
    ''' <param name="report">Report containing the items to list.</param>
    Private Sub Refresh(ByVal report As Report)
        lvController.ShowReport(report)
        Dim lvi As ListViewItem
        For Each lvi In lvEntries.Items.Cast(Of ListViewItem)().ToList()
            ' Each row needs at least three columns; only rows whose third column exactly matches
            ' the combobox text stay.
            If lvi.SubItems(2).Text <> cmbProjects.Text Then
                lvEntries.Items.RemoveAt(lvi.Index)
            End If
        Next
    End Sub

#End Region

#Region "IDisposable Support"

    Protected Sub ReleaseResources(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        ' Set on every call, so repeated calls leave the instance marked released.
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
