Imports NPOI.SS.UserModel

''' <summary>
''' Drives the export buttons of a main window built from three entries, answering each file dialog
''' from code and reading back the files written.
''' </summary>
Public Class ExportTests

    ''' <summary>Types the path into the next save dialog's file name box and clicks Save; gives back the dialog's file type.</summary>
    Private Shared Function AnswerSave(ByVal file As String) As Func(Of String)
        Dim kind As String = Nothing
        ' The save dialog's first combo box is expected to show the chosen file type and its
        ' second to take the file name. The kind is filled only when the dialog opens, so the
        ' returned function must be read after the click.
        TestFolder.AnswerNextDialog(DialogResult.OK, Sub(f)
                                                         Dim boxes As ComboBox() = f.Controls.OfType(Of ComboBox)().ToArray()
                                                         kind = boxes(0).Text
                                                         boxes(1).Text = file
                                                         f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                                     End Sub)
        Return Function() kind
    End Function

    Private Shared Function Rows(ByVal file As String) As String()
        ' CSV lines lose their quotes and have commas turned into "|", so they compare with the
        ' same row strings as the workbook sheets.
        If file.EndsWith(".csv") Then Return IO.File.ReadAllLines(file).Select(Function(l) l.Replace("""", "").Replace(",", "|")).ToArray()
        Dim sheet As ISheet = WorkbookFactory.Create(file).GetSheetAt(0)
        ' Each row of the first sheet is joined with "|", and every cell is read as a string.
        Return Enumerable.Range(0, sheet.LastRowNum + 1).Select(Function(i) String.Join("|", sheet.GetRow(i).Cells.Select(Function(c) c.StringCellValue))).ToArray()
    End Function

    Private Shared Function NewForm() As MainForm
        Return TimesheetTests.NewForm(Nothing, {"Alpha", "ann", "design", "03/04/2024 09:00:00", "01:30:00"},
                                      {"Beta", "bob", "review", "03/05/2024 10:00:00", "00:45:00"}, {"Beta", "cy", "test", "03/06/2024 11:00:00", "02:00:00"})
    End Function

    <Fact>
    Public Sub ProjectExportWritesOnlyTheChosenProjectsRowsByExtension()
        Using form As MainForm = NewForm()
            ' The expected rows are the report's rows without the first one, compared against what
            ' exporting the Beta project writes.
            Dim beta As String() = TimesheetTests.Rows(form.CurrentReport.GetEntries()).Skip(1).ToArray()
            Dim folder As String = TestFolder.NewSaveFolder()
            For Each ext As String In {".xlsx", ".xls", ".csv", ".txt"}
                Dim file As String = Path.Combine(folder, "beta" & ext)
                ' Inside the handler the export dialog selects Beta, queues the save-dialog answer
                ' and clicks Export. The Cancel result is applied to the export dialog once the
                ' handler has run.
                TestFolder.AnswerNextDialog(DialogResult.Cancel, Sub(f)
                                                                     CType(f, ProjectExportForm).ProjectComboBox.Text = "Beta"
                                                                     AnswerSave(file)
                                                                     CType(f, ProjectExportForm).ExportButton.PerformClick()
                                                                 End Sub)
                form.ExportProjectButton.PerformClick()
                ' A .txt name must produce no file, while .xlsx, .xls and .csv must all hold the
                ' same rows.
                If ext = ".txt" Then Assert.False(IO.File.Exists(file)) Else Assert.Equal(beta, Rows(file))
            Next
            ' The .xls file must open as the older binary workbook type.
            Assert.IsType(Of NPOI.HSSF.UserModel.HSSFWorkbook)(WorkbookFactory.Create(Path.Combine(folder, "beta.xls")))
        End Using
    End Sub

    <Fact>
    Public Sub TimesheetExportWritesEveryEntryAndTheChartOnlyWhenAsked()
        Using form As MainForm = NewForm()
            ' Timesheet exports must hold every row of the report, unlike the single-project
            ' export above.
            Dim all As String() = TimesheetTests.Rows(form.CurrentReport.GetEntries())
            Dim folder As String = TestFolder.NewSaveFolder()
            Dim items As ToolStripItem() = {form.ExportExcelItem, form.ExportChartItem, form.ExportCsvItem}
            Dim kinds As String() = {"Excel (*.xlsx)", "Excel with chart (*.xlsx)", "CSV (*.csv)"}
            For i As Integer = 0 To 2
                Dim file As String = Path.Combine(folder, "sheet" & i & If(i = 2, ".csv", ".xlsx"))
                Dim kind As Func(Of String) = AnswerSave(file)
                items(i).PerformClick()
                ' Each menu item must preselect its own file type in the save dialog.
                Assert.Equal(kinds(i), kind())
                Assert.Equal(all, Rows(file))
                ' The plain Excel file must have no picture and the chart variant exactly one. The
                ' CSV file is not checked for pictures.
                If i < 2 Then Assert.Equal(i, WorkbookFactory.Create(file).GetAllPictures().Count)
            Next
        End Using
    End Sub

End Class
