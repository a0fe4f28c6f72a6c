Imports System.Windows.Forms.DataVisualization

''' <summary>
''' Pairs a value with its display label
''' </summary>
Friend Class PeriodLabel

    Private mstrName As String
    Private mnumChartType As ExportFormat

    ''' <summary>
    ''' Creates a new object
    ''' </summary>
    ''' <param name="nNewchartType">The value held by the object</param>
    Friend Sub New(ByVal nNewchartType As ExportFormat)

        ' Only the three chart types get a label; any other value leaves mstrName as Nothing, so
        ' GetLabel returns Nothing.
        Select Case nNewchartType
            Case ExportFormat.eChartTypePie
                mstrName = My.Resources.GlobalStrings.winMain_msgCreatePie
            Case ExportFormat.eChartTypeLine
                mstrName = My.Resources.GlobalStrings.winMain_msgCreateLine
            Case ExportFormat.eChartTypeBar
                mstrName = My.Resources.GlobalStrings.winMain_msgCreateBar
        End Select

        ' The value is stored even when no label was found.
        mnumChartType = nNewchartType
    End Sub

    ''' <summary>
    ''' Returns the label for the value
    ''' </summary>
    ''' <returns>the label</returns>
    Friend Function GetLabel() As String
        Return Me.mstrName
    End Function

    ''' <summary>
    ''' Returns the value held by the object
    ''' </summary>
    ''' <returns>the current value</returns>
    Friend Function GetPeriod() As ExportFormat
        Return Me.mnumChartType
    End Function

End Class
