Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' This class fills a chart with one of the predefined chart layouts. It inherits from the class AmountBase.
''' </summary>
Friend Class ChartPresenter
    Inherits AmountBase

    Private ch As Chart

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="oContext">The context from which the data is taken</param>
    ''' <param name="oCh">The chart that is filled</param>
    ''' <param name="enumKind">The layout to apply</param>
    Friend Sub New(ByVal oContext As ChartContext, ByRef oCh As Chart, ByVal enumKind As ChartKind)
        ' Stored before the layout call because both layout methods draw into this field.
        ch = oCh

        ' Any other ChartKind leaves the chart unchanged.
        Select Case enumKind
            Case ChartKind.Productivity_Hours
                ApplyPrimaryLayout(oContext)
            Case ChartKind.Productivity_KnowHow
                ApplySecondaryLayout(oContext)
        End Select
    End Sub

    ''' <summary>
    ''' Applies the primary chart layout
    ''' </summary>
    ''' <param name="oContext">Context containing the summary information</param>
    Friend Sub ApplyPrimaryLayout(ByVal oContext As ChartContext)
        'Build a new basechart with his axisses, charttypes etc.
        Dim chartBuilder As New ProjectChartBinder(oContext.AvailableProjects)

        ' The lines below index Series(0), so the builder must have added at least one series.
        chartBuilder.BindDurationChart(ch)

        ' Hide the series labels
        ch.Series(0).LabelForeColor = Color.Transparent

        ' Config the series
        AddToScore(oContext)

    End Sub

    ''' <summary>
    ''' Applies the secondary chart layout; it differs from the primary one only in the builder
    ''' call.
    ''' </summary>
    Friend Sub ApplySecondaryLayout(ByVal oContext As ChartContext)
        'Build a new basechart with his axisses, charttypes etc.
        Dim chartBuilder As New ProjectChartBinder(oContext.AvailableProjects)

        chartBuilder.BindDescriptionChart(ch)

        ' Hide the series labels
        ch.Series(0).LabelForeColor = Color.Transparent

        ' Config the series
        AddToScore(oContext)

    End Sub

End Class
