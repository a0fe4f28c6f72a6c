''' <summary>
''' The kinds of file an export writes. PeriodLabel gives the first three a save-dialog filter: the
''' Excel file, the Excel file with the chart and the CSV file.
''' </summary>
Friend Enum ExportFormat
    Excel
    ExcelWithChart
    Csv
    Xlsx
    Xls
End Enum
