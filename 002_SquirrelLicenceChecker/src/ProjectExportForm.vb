Friend Class ProjectExportForm
    Dim Projects As ChartContext
    Friend Sub New(ByVal projects As ChartContext)
        ' This call is required by the designer.
        InitializeComponent()
        Me.Font = System.Drawing.SystemFonts.MessageBoxFont()

        ' Add any initialization after the InitializeComponent() call.
        Me.Projects = projects
        Me.ProjectComboBox.Items.Clear()
        Dim project As Project
        For Each project In projects.AvailableProjects
            ' Projects with the same name appear once, and the export picks projects by the
            ' selected name.
            If Not (Me.ProjectComboBox.Items.Contains(project.GetName())) Then
                Me.ProjectComboBox.Items.Add(project.GetName())
            End If
        Next
        If Me.ProjectComboBox.Items.Count > 0 Then
            Me.ProjectComboBox.Text = Me.ProjectComboBox.Items.Item(0).ToString
            ' Export stays disabled when there are no projects, so Export always has a
            ' selected name.
            Me.ExportButton.Enabled = True
        Else
            Me.ExportButton.Enabled = False
        End If
    End Sub
    Private Sub Export(ByVal filePath As String)
        Dim projectExtractor As New ItemFilter(Me.Projects, Me.ProjectComboBox.Text)
        Dim extension As String = System.IO.Path.GetExtension(filePath)
        ' The comparison ignores case, so ".XLSX" writes an .xlsx file; any other extension writes
        ' no file.
        Select Case extension.ToLowerInvariant()
            Case ".xlsx"
                projectExtractor.writeToFile(New PeriodLabel(ExportFormat.Xlsx), filePath)
            Case ".xls"
                projectExtractor.writeToFile(New PeriodLabel(ExportFormat.Xls), filePath)
            Case ".csv"
                projectExtractor.writeToFile(New PeriodLabel(ExportFormat.Csv), filePath)
        End Select
    End Sub

    Private Sub ExportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        Dim saveFile As New SaveFileDialog()
        saveFile.Filter = "xlsx files (*.xlsx)|*.xlsx|xls files (*.xls)|*.xls|csv files (*.csv) |*.csv"
        If (saveFile.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            Export(saveFile.FileName)
        End If
        saveFile.Dispose()
        ' The dialog closes after one attempt, whether it was saved or cancelled.
        Me.Close()
    End Sub

End Class
