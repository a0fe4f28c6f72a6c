' Lets the user pick one project by name and a save location, then writes that project's data to
' the file as an Xls, Csv or Xlsx export. The constructor fills the combo box with distinct names
' from AvailableProjects and enables the export button only when there is at least one. The click
' handler shows a save dialog and passes the chosen path to Export. Export builds an ItemFilter
' from the collection and the selected name, plus a PeriodLabel for the format. The form closes
' after the dialog whatever the result.
Imports Interfaces

Friend NotInheritable Class ExportDialog
    Private projects As IExportableProjectCollection

    Friend Sub New(ByVal projectList As IExportableProjectCollection)
        InitializeComponent()
        Me.Font = SystemFonts.MessageBoxFont
        projects = projectList
        ComboBoxProjects.Items.Clear()
        For Each proj As Project In projectList.AvailableProjects
            ' Several projects can share a name, so each name is listed once and the export works
            ' on the name rather than on a single entry.
            If Not (ComboBoxProjects.Items.Contains(proj.Name)) Then
                ComboBoxProjects.Items.Add(proj.Name)
            End If
        Next
        If ComboBoxProjects.Items.Count > 0 Then
            ' Preselecting the first name keeps ComboBoxProjects.Text non-empty whenever the
            ' export button is enabled.
            ComboBoxProjects.Text = ComboBoxProjects.Items(0).ToString()
            ButtonExport.Enabled = True
        Else
            ButtonExport.Enabled = False
        End If
    End Sub

    Private Sub Export(ByVal filePath As String)
        ' The selection is read as text at export time, and that name is what ItemFilter is given.
        Dim dataWorker As New ItemFilter(projects, ComboBoxProjects.Text)
        Dim ext As String = IO.Path.GetExtension(filePath)
        Dim filter As PeriodLabel
        ' The export type comes only from the extension of the chosen path, in any case; any other
        ' extension writes nothing.
        Select Case ext.ToLowerInvariant()
            Case ".xls"
                filter = New PeriodLabel(ExportFormat.Xls)
                dataWorker.writeToFile(filter, filePath)
            Case ".csv"
                filter = New PeriodLabel(ExportFormat.Csv)
                dataWorker.writeToFile(filter, filePath)
            Case ".xlsx"
                filter = New PeriodLabel(ExportFormat.Xlsx)
                dataWorker.writeToFile(filter, filePath)
        End Select
    End Sub

    Private Sub ButtonExport_Click(sender As Object, e As EventArgs) Handles ButtonExport.Click
        Dim filePicker As New SaveFileDialog
        ' The three filter entries line up with the extensions that Export handles.
        filePicker.Filter = "Excel (*.xls)|*.xls|CSV(*.csv)|*.csv|XML (*.xlsx)|*.xlsx"
        If filePicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            Export(filePicker.FileName)
        End If
        filePicker.Dispose()

        ' The form closes after both OK and Cancel.
        Me.Close()
    End Sub
End Class
