''' <summary>
''' The kinds of file an export writes. The chart-type names are the ones PeriodLabel gives a
''' save-dialog filter: a pie is the Excel file, a line the Excel file with the chart, a bar the CSV
''' file.
''' </summary>
Friend Enum ExportFormat
    Excel
    ExcelWithChart
    Csv
    Xlsx
    Xls
    eChartTypePie = Excel
    eChartTypeLine = ExcelWithChart
    eChartTypeBar = Csv
End Enum
