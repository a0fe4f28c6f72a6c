Imports System.Reflection
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Checks timing, idle pausing, past and edited entries, removal, and the list, chart and summary
''' of the main window. Private state is reached through Reach. Field reads non-public fields, Run
''' calls non-public methods, and Tick calls an object's Timer_Tick once, so time moves by explicit
''' ticks instead of waiting. NewForm shows a window over a new folder with Alpha and Beta. Add puts
''' an entry into the report and then calls RefreshView. Rows reads the first five list columns
''' joined by "|".
''' </summary>
Public Class TrackingTests

    <Fact>
    Public Sub TrackStartPauseResumeStop()
        Using form As MainForm = NewForm()
            Start(form)
            Dim entry As TimeEntry = Field(Of TimeEntry)(form, "pEntry"), clock As Object = Field(Of Object)(form, "pTimer")
            ' The entry and the label clock are ticked separately; one tick of each moves the
            ' label by a minute.
            Tick(entry) : Tick(clock)
            Assert.Equal("00:01:00", form.TimerLabel.Text)
            ' The first Pause click pauses, so a clock tick leaves the label unchanged.
            form.PauseButton.PerformClick()
            Tick(clock)
            Assert.Equal("00:01:00", form.TimerLabel.Text)
            ' A second Pause click resumes the entry.
            form.PauseButton.PerformClick()
            Tick(entry) : Tick(clock)
            Assert.Equal("00:02:00", form.TimerLabel.Text)
            form.StopButton.PerformClick()
            ' Stop leaves one row with the user and task from the start dialog and the duration
            ' the entry reports.
            Assert.Equal({entry.GetStartDate() & "|ann|Alpha|00:10:00|write"}, Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub IdlePausesTheRunningEntry()
        Using form As MainForm = NewForm()
            ' With the reminder at 0 minutes, one watcher tick is enough for the form's idle
            ' handler to pause the entry.
            Field(Of AppSettings2)(form, "pSettings").SetReminderMinutes(0)
            Start(form)
            Dim watcher As Object = Field(Of Object)(form, "pIdle")
            ' Starting an entry switches the idle watcher's timer on.
            Assert.True(Field(Of Timer)(watcher, "pTimer").Enabled)
            Tick(watcher)
            Run(form, "IdleTimer_Tick", Nothing, Nothing)
            Assert.True(Field(Of TimeEntry)(form, "pEntry").IsPaused())
        End Using
    End Sub

    <Fact>
    Public Sub PastEntryArrivesAsChosen()
        Using form As MainForm = NewForm()
            TestFolder.AnswerNextDialog(DialogResult.OK, Sub(f)
                                                             Dim d As AddPastEntryForm = f
                                                             d.UsernameBox.Text = "ann" : d.DescriptionBox.Text = "past"
                                                             d.TaskDatePicker.Value = New Date(2024, 3, 25)
                                                             ' The duration picker holds a time of day that
                                                             ' stands for the duration: today plus 90 minutes
                                                             ' reads 01:30:00.
                                                             d.TaskDurationPicker.Value = Date.Today.AddMinutes(90)
                                                             d.AddButton.PerformClick()
                                                         End Sub)
            form.PastEntryButton.PerformClick()
            ' The start date is shown as the picked date's ToString, at midnight.
            Assert.Equal({New Date(2024, 3, 25).ToString() & "|ann|Alpha|01:30:00|past"}, Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub EditReplacesTheSelectedEntry()
        Using form As MainForm = NewForm()
            Add(form, "Alpha", "old", New Date(2024, 3, 25, 10, 0, 0), "00:30:00")
            ' Edit acts on the selected row.
            form.EntryList.Items(0).Selected = True
            TestFolder.AnswerNextDialog(DialogResult.OK, Sub(f)
                                                             Dim d As TaskEditForm = f
                                                             d.TextBoxDescription.Text = "new"
                                                             d.TaskDateControl.Value = New Date(2024, 3, 26)
                                                             ' 75 minutes reads 01:15:00.
                                                             d.TaskDuration.Value = Date.Today.AddMinutes(75)
                                                             d.ButtonOK.PerformClick()
                                                         End Sub)
            form.EditButton.PerformClick()
            Assert.Equal({New Date(2024, 3, 26).ToString() & "|ann|Alpha|01:15:00|new"}, Rows(form))
            ' The original entry is marked rather than dropped, and the edited one takes its place
            ' in the list.
            Assert.Equal(1, form.CurrentReport.GetMarked().Count)
        End Using
    End Sub

    <Fact>
    Public Sub RemovedEntryLeavesTheListAndIsNotSaved()
        Using form As MainForm = NewForm()
            Dim day As New Date(2024, 3, 25, 10, 0, 0)
            Add(form, "Alpha", "gone", day, "00:30:00")
            Add(form, "Alpha", "kept", day, "00:45:00")
            ' The row is chosen by its task column (index 4).
            form.EntryList.Items.Cast(Of ListViewItem)().First(Function(r) r.SubItems(4).Text = "gone").Selected = True
            form.RemoveButton.PerformClick()
            form.SaveSheetButton.PerformClick()
            Assert.Equal({day.ToString() & "|ann|Alpha|00:45:00|kept"}, Rows(form))
            ' The saved sheet, reopened by the report's date, holds only the kept entry.
            Dim saved As Report = Field(Of ProjectStore)(form, "pStore").OpenTimeSheetFromFile(form.CurrentReport.GetDate(), form)
            Assert.Equal({"kept"}, saved.GetEntries().Cast(Of Project)().Select(Function(p) p.GetOwner().GetTask()))
        End Using
    End Sub

    <Fact>
    Public Sub ListChartAndStatusShowTheSelectedProject()
        Using form As MainForm = NewForm()
            Dim d1 As New Date(2024, 3, 25, 10, 0, 0), d2 As New Date(2023, 12, 1, 9, 0, 0), d3 As New Date(2024, 1, 15, 8, 0, 0)
            Field(Of AppSettings2)(form, "pSettings").SetShowTotals(True)
            Add(form, "Alpha", "a", d1, "00:30:00")
            Add(form, "Beta", "c", d3, "02:00:00")
            Add(form, "Beta", "e", d3, "00:15:00")
            Add(form, "Alpha", "b", d2, "01:00:00")
            Add(form, "Alpha", "a", d1, "00:45:00")
            ' Only Alpha is listed, oldest first; the two "a" rows on the same day merge: 00:30:00
            ' + 00:45:00 = 01:15:00.
            Assert.Equal({d2.ToString() & "|ann|Alpha|01:00:00|b", d1.ToString() & "|ann|Alpha|01:15:00|a"}, Rows(form))
            ' One point per entry, its minutes as a number and not a date.
            Assert.Equal(5, form.ProjectChart.Series(0).Points.Count)
            ' The Y values are minutes as numbers, not dates.
            Assert.Equal(ChartValueType.Double, form.ProjectChart.Series(0).YValueType)
            ' The summary counts every entry, not only Alpha's: 00:30 + 02:00 + 00:15 + 01:00 +
            ' 00:45 = 04:30, spread over three distinct days, which gives 01:30 per day.
            Assert.Equal("04:30:00   Total: 04:30:00   Average per day: 01:30:00", form.SummaryLabel.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Projects are saved before the window is made so it loads them; the window is shown before
    ''' any clicks.
    ''' </summary>
    Private Shared Function NewForm() As MainForm
        Dim store As New ProjectStore(TestFolder.NewSaveFolder())
        store.SaveProject(New Project("Alpha", "", store))
        store.SaveProject(New Project("Beta", "", store))
        Dim form As New MainForm()
        form.Show()
        Return form
    End Function

    Private Shared Sub Start(ByVal form As MainForm)
        TestFolder.AnswerNextDialog(DialogResult.OK, Sub(f)
                                                         Dim d As AddEntryForm = f
                                                         d.UsernameBox.Text = "ann" : d.DescriptionBox.Text = "write"
                                                         d.AddButton.PerformClick()
                                                     End Sub)
        form.StartButton.PerformClick()
    End Sub

    ''' <summary>Adds an entry to the current report and refreshes the view.</summary>
    Private Shared Sub Add(ByVal form As MainForm, ByVal name As String, ByVal task As String, ByVal day As Date, ByVal duration As String)
        form.CurrentReport.AddEntry(NewEntry(name, task, day, duration))
        ' Adding to the report does not refresh the window here, so RefreshView is called to
        ' rebuild the list, chart and summary.
        Run(form, "RefreshView")
    End Sub

    Private Shared Function Rows(ByVal form As MainForm) As String()
        ' Columns 0 to 4 are date, user, project, duration and task.
        Return form.EntryList.Items.Cast(Of ListViewItem)().Select(Function(r) String.Join("|", Enumerable.Range(0, 5).Select(Function(c) r.SubItems(c).Text))).ToArray()
    End Function

End Class

''' <summary>
''' Reflection helpers that reach non-public instance members by name; a wrong name makes GetField
''' or GetMethod return Nothing, and the call that follows then throws.
''' </summary>
Friend Module Reach

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Friend Function Field(Of T)(ByVal o As Object, ByVal name As String) As T
        Return o.GetType().GetField(name, Flags).GetValue(o)
    End Function

    Friend Function Run(ByVal o As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
    End Function

    ''' <summary>One tick of the object's private timer handler.</summary>
    Friend Sub Tick(ByVal o As Object)
        ' Calls the handler with Nothing as the sender and EventArgs.Empty as the arguments.
        Run(o, "Timer_Tick", Nothing, EventArgs.Empty)
    End Sub

    Friend Function NewEntry(ByVal name As String, ByVal task As String, ByVal day As Date, ByVal duration As String) As Project
        ' No store is given, so the entry is never saved on its own.
        Dim p As New Project(name, "", Nothing)
        ' The start date is day.ToString, the same text the tests build their expected rows from.
        p.SetOwner(New TimeEntry("ann", task, p, day.ToString(), duration))
        Return p
    End Function

End Module
