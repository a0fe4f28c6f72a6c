Imports System.Windows.Forms.DataVisualization

''' <summary>
''' Pairs a value with its display label
''' </summary>
Friend Class PeriodLabel

    Private mstrName As String
    Private mnumFormat As ExportFormat

    ''' <summary>
    ''' Creates a new object
    ''' </summary>
    ''' <param name="nFormat">The value held by the object</param>
    Friend Sub New(ByVal nFormat As ExportFormat)

        ' Only the three timesheet formats get a label; any other leaves mstrName as Nothing, so
        ' GetLabel returns Nothing.
        Select Case nFormat
            Case ExportFormat.Excel
                mstrName = My.Resources.GlobalStrings.winMain_filterExcel
            Case ExportFormat.ExcelWithChart
                mstrName = My.Resources.GlobalStrings.winMain_filterExcelChart
            Case ExportFormat.Csv
                mstrName = My.Resources.GlobalStrings.winMain_filterCsv
        End Select

        ' The value is stored even when no label was found.
        mnumFormat = nFormat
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
    Friend Function GetFormat() As ExportFormat
        Return Me.mnumFormat
    End Function

End Class
