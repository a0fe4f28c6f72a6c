Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' The main window: the current report's entries for the selected project, their chart and status
''' line, and one toolbar item per job.
''' </summary>
Friend Class MainForm
    Implements Interfaces.ISquirrel

    ''' <summary>
    ''' Shared with the entry, task, past-entry and register dialogs. It is written to disk only in
    ''' FormClosing, and only when the close goes ahead.
    ''' </summary>
    Private pSettings As AppSettings2
    ''' <summary>
    ''' The store is built over the settings' save folder. The registry, every report and several
    ''' dialogs read and write through this one instance.
    ''' </summary>
    Private pStore As ProjectStore
    Private pRegistry As ProjectRegistry
    ''' <summary>
    ''' New sheet and Open sheet replace this object outright. The view, the chart context and the
    ''' exports all read whichever report is current at the time.
    ''' </summary>
    Private pReport As Report
    ''' <summary>
    ''' The list controller keeps its own running and paused state, separate from the entry's. The
    ''' Start, Pause and Stop handlers change both together.
    ''' </summary>
    Private pTimer As ListViewController
    Private pSync As ChartListSync
    Private pRefresher As CacheRefresher
    Private pIdle As IdleWatcher
    ''' <summary>
    ''' GetChartContext sets this field. RefreshView, the total and GetAverage read the last context
    ''' built rather than building a new one.
    ''' </summary>
    Private pContext As ChartContext
    ''' <summary>The entry being tracked, Nothing while none runs.</summary>
    Private pEntry As TimeEntry

    ''' <summary>
    ''' The order of construction matters: settings give the save folder to the store, and the store
    ''' must exist before the registry and the report. RefreshView runs last, so the buttons reflect
    ''' the preselected project.
    ''' </summary>
    Friend Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        pSettings = New AppSettings2()
        pStore = New ProjectStore(pSettings.GetSaveFolder())
        pRegistry = New ProjectRegistry(pStore)
        pReport = New Report(pStore, Me)
        pTimer = New ListViewController(EntryList)
        pTimer.SetStatusLabel(TimerLabel)
        pSync = New ChartListSync(EntryList, ProjectSelection, ProjectChart)
        pRefresher = New CacheRefresher(Me)
        pIdle = New IdleWatcher()

        Dim icons As New IconCatalog()
        StartButton.Image = icons.GetAddIcon()
        EditButton.Image = icons.GetChangeIcon()
        RemoveButton.Image = icons.GetRemoveIcon()
        PastEntryButton.Image = icons.GetAllocationIcon()
        NewSheetButton.Image = icons.GetNewIcon()
        OpenSheetButton.Image = icons.GetOpenIcon()
        SaveSheetButton.Image = icons.GetSaveIcon()
        ExportProjectButton.Image = icons.GetExportIcon()
        ToolBar.ShowItemToolTips = pSettings.GetShowTooltips()

        ' The title changes only when a registration was kept and it matches the local key.
        ' Otherwise the designer's title stays.
        Dim kept As LicenceValidator = New RegistrationStore().GetValidator()
        If kept IsNot Nothing AndAlso kept.MatchesLocalKey() Then SetTitleText("Squirrel™ - Enregistré")

        ' The combo box lists the registry's project names and preselects the first one. With no
        ' projects its text stays empty, which keeps Start disabled in RefreshView.
        For Each name As String In pRegistry.GetProjects().Keys
            ProjectSelection.Items.Add(name)
        Next
        If ProjectSelection.Items.Count > 0 Then ProjectSelection.Text = ProjectSelection.Items(0).ToString()
        RefreshView()
    End Sub

    Friend ReadOnly Property CurrentReport As Report
        Get
            Return pReport
        End Get
    End Property

    Friend ReadOnly Property ProjectList As ComboBox Implements Interfaces.ISquirrel.ProjectList
        Get
            Return ProjectSelection
        End Get
    End Property

    Friend Sub SetTitleText(ByVal text As String) Implements Interfaces.ISquirrel.SetTitleText
        Me.Text = text
    End Sub

    ''' <summary>
    ''' The current report's unmarked entries; the context built last is kept for the view.
    ''' </summary>
    Friend Function GetChartContext() As ChartContext
        ' Each call builds a new context and leaves out marked entries, which are the ones edited
        ' or removed. A report of three entries with one marked gives a context of two.
        pContext = New ChartContext()
        Dim entry As Project
        For Each entry In pReport.GetEntries()
            If Not entry.IsMarked() Then pContext.Add(entry)
        Next
        Return pContext
    End Function

    ''' <summary>
    ''' Lists, charts and sums the current report again after a change.
    ''' </summary>
    Private Sub RefreshView()
        pRefresher.Refresh()
        pSync.Refresh(pReport, pContext)
        Dim status As String = pSync.GetSummary()
        ' The total sums each context entry's minutes as hours. For example, 30 and 45 minutes
        ' give 1.25 hours, which is formatted back into duration text.
        If pSettings.GetShowTotals() Then status &= "   Total: " & New AmountBase(pContext).GetTotalHrs()
        If pSettings.GetShowAverages() Then status &= "   Average per day: " & GetAverage()
        SummaryLabel.Text = status
        ' Start is offered only while no entry runs and a project is selected. Pause and Stop are
        ' offered only while an entry runs.
        StartButton.Enabled = pEntry Is Nothing AndAlso ProjectSelection.Text <> String.Empty
        PauseButton.Enabled = pEntry IsNot Nothing
        StopButton.Enabled = pEntry IsNot Nothing
    End Sub

    ''' <summary>
    ''' The mean of the hours of each day that has entries.
    ''' </summary>
    Private Function GetAverage() As String
        ' A DateFilter scores each date from the collector on its own, and the sum is divided by
        ' the number of dates in whole ticks. Two dates with 1:30 and 2:00 give 3:30 / 2 = 1:45.
        Dim days As List(Of String) = New DateCollector(pContext).CollectDates()
        Dim total As TimeSpan = TimeSpan.Zero
        For Each day As String In days
            total += TimeSpan.Parse(New ItemCopier(New DateFilter(Date.Parse(day), pContext)).GetTotalHrs())
        Next
        ' With no dates the total stays zero instead of being divided by zero.
        If days.Count > 0 Then total = TimeSpan.FromTicks(total.Ticks \ days.Count)
        Return total.ToString(StringResolver.GetString(520704666))
    End Function

    ''' <summary>
    ''' The unmarked entries behind the selected row: a row merges the entries with its date, user,
    ''' project and task.
    ''' </summary>
    Private Function GetSelectedEntries() As List(Of Project)
        ' Only the first selected row counts. Column 3 is not compared because it shows the row's
        ' merged duration, not each entry's own duration.
        Dim entries As New List(Of Project)
        ' An empty list makes Edit and Remove do nothing.
        If EntryList.SelectedItems.Count = 0 Then Return entries
        Dim row As ListViewItem = EntryList.SelectedItems(0)
        Dim entry As Project
        For Each entry In pReport.GetEntries()
            If Not entry.IsMarked() AndAlso entry.GetOwner().GetStartDate() = row.SubItems(0).Text AndAlso entry.GetOwner().GetUser() = row.SubItems(1).Text _
                AndAlso entry.GetOwner().GetClient().GetName() = row.SubItems(2).Text AndAlso entry.GetOwner().GetTask() = row.SubItems(4).Text Then
                entries.Add(entry)
            End If
        Next
        Return entries
    End Function

    Private Sub ProjectSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectSelection.SelectedIndexChanged
        RefreshView()
    End Sub

    Private Sub NewProjectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewProjectButton.Click
        Dim dialog As New AddProjectForm(pStore)
        ' The dialog's project reaches the registry only when the dialog returns OK.
        If dialog.ShowDialog(Me) = DialogResult.OK Then
            pRegistry.AddProject(dialog.GetCreatedProject(), Me)
        End If
    End Sub

    Private Sub ProjectInfoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectInfoButton.Click
        Dim dialog As New ProjectInfoForm(pRegistry)
        dialog.ShowDialog(Me)
    End Sub

    Private Sub NewTaskButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTaskButton.Click
        Dim dialog As New AddTaskForm(pSettings)
        If dialog.ShowDialog(Me) = DialogResult.OK Then
            ' SavePredefinedTask replaces any saved task with the same name.
            pStore.SavePredefinedTask(New TaskDetails(dialog.GetTaskName(), dialog.GetUsername(), dialog.GetDescriptionText(), dialog.GetCurrentTimestamp()))
        End If
    End Sub

    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        Dim dialog As New AddEntryForm(ProjectSelection.Text, pStore, pSettings)
        If dialog.ShowDialog(Me) = DialogResult.OK Then
            ' The registry's own project, so that Project info shows its current task.
            Dim project As Project = pRegistry.GetProjects()(ProjectSelection.Text)
            ' The entry and the project point at each other. The entry's timer and the
            ' controller's timer are started together so their states match.
            pEntry = New TimeEntry(dialog.GetUsername(), dialog.GetDescription(), project)
            project.SetOwner(pEntry)
            pEntry.ToggleTimer()
            pTimer.SetSelected(pEntry)
            pTimer.ToggleTimer()
            ' The watcher takes milliseconds, so a reminder of 5 minutes becomes 300000.
            If pSettings.GetTrackingEnabled() Then pIdle.StartWatching(pSettings.GetReminderMinutes() * 60000)
            RefreshView()
        End If
    End Sub

    ''' <summary>
    ''' Pauses the running entry, or resumes it when it is paused.
    ''' </summary>
    Private Sub PauseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PauseButton.Click
        ' Resuming toggles both the entry and the controller, which undoes the pair of pauses that
        ' PauseEntry applied.
        If pEntry.IsPaused() Then
            pEntry.ToggleTimer()
            pTimer.ToggleTimer()
            PauseButton.Text = "Pause"
        Else
            PauseEntry()
        End If
    End Sub

    ''' <summary>
    ''' The Pause button and the idle tick both use this method, so both kinds of pause leave the
    ''' same state.
    ''' </summary>
    Private Sub PauseEntry()
        pEntry.MarkPaused()
        pTimer.Pause()
        PauseButton.Text = "Resume"
    End Sub

    ''' <summary>
    ''' While the user is idle, the running entry pauses.
    ''' </summary>
    Private Sub IdleTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IdleTimer.Tick
        ' Only a running entry that is not paused is paused here. An entry already paused is left
        ' alone, so the tick never resumes it.
        If pEntry IsNot Nothing AndAlso Not pEntry.IsPaused() AndAlso pIdle.IsIdle() Then PauseEntry()
    End Sub

    ''' <summary>
    ''' Stops the running entry and puts it into the current report.
    ''' </summary>
    Private Sub StopButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopButton.Click
        ' The controller keeps a pause through StopTimer, so it is resumed first.
        If pTimer.IsPaused() Then pTimer.ToggleTimer()
        ' The entry and its controller stop, and idle watching ends. Then the report takes the
        ' entry's project, whose owner is this entry.
        pEntry.StopTimer()
        pTimer.StopTimer()
        pIdle.StopWatching()
        pReport.AddEntry(pEntry.GetClient())
        ' Clearing the field is what lets RefreshView enable Start again and disable Pause and
        ' Stop.
        pEntry = Nothing
        PauseButton.Text = "Pause"
        RefreshView()
    End Sub

    Private Sub PastEntryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PastEntryButton.Click
        Dim dialog As New AddPastEntryForm(pRegistry, pSettings)
        If dialog.ShowDialog(Me) = DialogResult.OK Then
            ' The report receives a clone of the chosen project, not the registry's own object.
            pReport.AddEntry(dialog.CloneSelectedProject())
            RefreshView()
        End If
    End Sub

    ''' <summary>
    ''' The selected row's first entry is marked and its edited copy added.
    ''' </summary>
    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton.Click
        Dim entries As List(Of Project) = GetSelectedEntries()
        If entries.Count = 0 Then Return
        Dim dialog As New TaskEditForm(entries(0).GetOwner(), pRegistry)
        If dialog.ShowDialog(Me) = DialogResult.OK Then
            ' The old entry is marked, not deleted. Marked entries are left out of the chart
            ' context, the merged rows and saved timesheets.
            pReport.AddMarked(entries(0))
            ' The registry's project for the chosen name receives the edited entry and then goes
            ' into the report.
            Dim project As Project = pRegistry.FindProject(dialog.ProjectValue())
            project.SetOwner(New TimeEntry(dialog.UsernameValue(), dialog.DescriptionValue(), project, dialog.DateValue(), dialog.DurationValue()))
            pReport.AddEntry(project)
            RefreshView()
        End If
    End Sub

    Private Sub RemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButton.Click
        ' Every unmarked entry merged into the selected row is marked, so the whole row
        ' disappears.
        For Each entry As Project In GetSelectedEntries()
            pReport.AddMarked(entry)
        Next
        RefreshView()
    End Sub

    Private Sub NewSheetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSheetButton.Click
        ' The previous report is simply replaced by an empty one over the same store.
        pReport = New Report(pStore, Me)
        RefreshView()
    End Sub

    Private Sub SaveSheetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSheetButton.Click
        pReport.SaveAll()
    End Sub

    Private Sub OpenSheetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenSheetButton.Click
        ' The current report changes only when the picker returns OK.
        Dim dialog As New TimesheetPickerForm(New ProjectNames(pStore), Me)
        If dialog.ShowDialog(Me) = DialogResult.OK Then
            pReport = dialog.GetSelectedTimesheet()
            RefreshView()
        End If
    End Sub

    Private Sub ExportProjectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportProjectButton.Click
        ' The export dialog receives a freshly built context of the unmarked entries.
        Dim dialog As New ProjectExportForm(GetChartContext())
        dialog.ShowDialog(Me)
    End Sub

    Private Sub ExportExcelItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportExcelItem.Click
        ExportSheet(ExportFormat.Excel)
    End Sub

    Private Sub ExportChartItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportChartItem.Click
        ExportSheet(ExportFormat.ExcelWithChart)
    End Sub

    Private Sub ExportCsvItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportCsvItem.Click
        ExportSheet(ExportFormat.Csv)
    End Sub

    ''' <summary>
    ''' Exports the current report with the main chart's picture.
    ''' </summary>
    Private Sub ExportSheet(ByVal aFormat As ExportFormat)
        ' The chart as currently drawn is rendered to PNG in memory and read back as an Image. The
        ' context is then rebuilt for the export.
        Dim png As New IO.MemoryStream()
        ProjectChart.SaveImage(png, ChartImageFormat.Png)
        pReport.Export(aFormat, GetChartContext(), Image.FromStream(png))
    End Sub

    Private Sub RegisterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterButton.Click
        Dim dialog As New RegisterForm(pSettings, Me)
        dialog.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Asks first when the settings say so; the settings are written when the window closes.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' With confirmation on, answering No cancels the close and skips saving the settings. In
        ' every other case the settings are saved.
        If pSettings.GetConfirmExit() AndAlso MessageBox.Show("Do you really want to quit?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            e.Cancel = True
        Else
            pSettings.SaveSettings()
        End If
    End Sub

End Class
