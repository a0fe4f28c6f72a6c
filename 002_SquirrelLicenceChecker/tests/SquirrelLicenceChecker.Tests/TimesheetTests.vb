''' <summary>
''' Checks saving, opening and deleting timesheets. NewForm builds a window over a new folder that
''' holds projects Alpha and Beta, and it puts entries straight into the window's current report.
''' Rows turns a report's unmarked entries into text for comparison. Each entry is a Project whose
''' owner is a TimeEntry, so the project name and the time data travel together. The picker dialog
''' is driven through AnswerNextDialog.
''' </summary>
Public Class TimesheetTests

    ''' <summary>A main window over a new save folder with the projects Alpha and Beta; entries: project, user, task, date, duration.</summary>
    Friend Shared Function NewForm(ByRef store As ProjectStore, ParamArray entries As String()()) As MainForm
        ' The store is passed back ByRef so the caller can open saved sheets from it.
        store = New ProjectStore(TestFolder.NewSaveFolder())
        store.SaveProject(New Project("Alpha", "", store))
        store.SaveProject(New Project("Beta", "", store))
        Dim form As New MainForm()
        For Each e As String() In entries
            ' Each entry gets its own Project object that only shares the name with the saved
            ' project.
            Dim p As New Project(e(0), "", store)
            p.SetOwner(New TimeEntry(e(1), e(2), p, e(3), e(4)))
            form.CurrentReport.AddEntry(p)
        Next
        Return form
    End Function

    Friend Shared Function Rows(ByVal entries As IEnumerable) As String()
        ' Marked entries are dropped, as a saved sheet leaves them out; the fields are joined as
        ' date|user|project|duration|task.
        Return entries.Cast(Of Project)().Where(Function(p) Not p.IsMarked()).Select(Function(p) String.Join("|", p.GetOwner().GetStartDate(),
            p.GetOwner().GetUser(), p.GetName(), p.GetOwner().GetDurationText(), p.GetOwner().GetTask())).ToArray()
    End Function

    <Fact>
    Public Sub SavedTimesheetOpensWithItsEntriesButNotTheMarkedOne()
        Dim store As ProjectStore = Nothing
        Using form As MainForm = NewForm(store, {"Alpha", "ann", "design", "03/04/2024 09:00:00", "01:30:00"},
                                         {"Alpha", "bob", "review", "03/05/2024 10:00:00", "00:45:00"}, {"Alpha", "cy", "gone", "03/06/2024 11:00:00", "02:00:00"})
            Dim saved As Report = form.CurrentReport
            ' The third entry (cy, 02:00:00) is marked and so must not come back.
            saved.AddMarked(CType(saved.GetEntries()(2), Project))
            form.SaveSheetButton.PerformClick()

            Dim total As String = Nothing, canDelete As Boolean = True
            TestFolder.AnswerNextDialog(DialogResult.OK, Sub(f)
                                                             Dim picker As TimesheetPickerForm = CType(f, TimesheetPickerForm)
                                                             total = picker.LabelTotal.Text
                                                             canDelete = picker.ButtonDelete.Enabled
                                                             picker.ButtonOK.PerformClick()
                                                         End Sub)
            form.OpenSheetButton.PerformClick()
            ' 01:30:00 + 00:45:00 = 02:15:00; the marked 02:00:00 is not counted.
            Assert.Equal("Total:02:15:00", total)
            ' The only saved sheet here is the current one, and Delete stays disabled for it; the
            ' next test gets it enabled for another sheet.
            Assert.False(canDelete)
            ' Opening builds a new Report object rather than reusing the saved one.
            Assert.NotSame(saved, form.CurrentReport)
            Assert.Equal(Rows(saved.GetEntries()), Rows(form.CurrentReport.GetEntries()))
            ' The marked entry is gone from both the report and the list.
            Assert.Equal(2, form.CurrentReport.GetEntries().Count)
            Assert.Equal(2, form.EntryList.Items.Count)

            ' A new sheet empties both the report and the list.
            form.NewSheetButton.PerformClick()
            Assert.Empty(form.CurrentReport.GetEntries())
            Assert.Equal(0, form.EntryList.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub DeletedTimesheetIsGoneAndOpensEmpty()
        Dim store As ProjectStore = Nothing
        Using form As MainForm = NewForm(store, {"Alpha", "ann", "design", "03/04/2024 09:00:00", "01:30:00"})
            ' A report named "old" is used as that sheet's date.
            Dim old As New Report(store, "old", form)
            old.AddEntry(CType(form.CurrentReport.GetEntries()(0), Project))
            old.SaveAll()
            ' The current sheet is saved as well, so the picker holds two sheets.
            form.SaveSheetButton.PerformClick()

            Dim names As String() = Nothing
            TestFolder.AnswerNextDialog(DialogResult.Cancel, Sub(f)
                                                                 Dim picker As TimesheetPickerForm = CType(f, TimesheetPickerForm)
                                                                 ' Picks "old" by its text; Cancel afterwards means
                                                                 ' no sheet is opened.
                                                                 picker.ComboBoxTimesheets.Text = "old"
                                                                 If picker.ButtonDelete.Enabled Then picker.ButtonDelete.PerformClick()
                                                             End Sub)
            form.OpenSheetButton.PerformClick()
            ' The second open only reads the remaining names.
            TestFolder.AnswerNextDialog(DialogResult.Cancel, Sub(f) names = CType(f, TimesheetPickerForm).ComboBoxTimesheets.Items.Cast(Of String)().ToArray())
            form.OpenSheetButton.PerformClick()
            ' Only the current sheet's date remains after the delete.
            Assert.Equal({form.CurrentReport.GetDate()}, names)
            ' Opening a deleted name gives an empty report rather than an error.
            Assert.Empty(store.OpenTimeSheetFromFile("old", form).GetEntries())
        End Using
    End Sub

End Class
