''' <summary>
''' Checks the entry rules with small hand-built reports, contexts and watchers. Shown rows merge
''' entries that share date, user, project and task, summing their durations and dropping marked
''' entries. The row comparer orders dates as dates and other text as text. A new entry reads
''' 00:05:00, and of two ticks only the one after resuming adds time. A day filter keeps only
''' entries from that calendar date. The idle watcher reports idle only when its limit is exceeded.
''' </summary>
Public Class EntryRuleTests

    <Fact>
    Public Sub ShowReportMergesEqualRowsAndDropsMarkedOnes()
        Dim day As New Date(2024, 3, 25, 10, 0, 0), report As New Report(Nothing, Nothing), list As New ListView()
        report.AddEntry(NewEntry("Alpha", "a", day, "00:30:00"))
        report.AddEntry(NewEntry("Alpha", "a", day, "00:45:00"))
        report.AddEntry(NewEntry("Alpha", "b", day, "01:00:00"))
        report.AddMarked(report.GetEntries()(2))
        Call New ListViewController(list).ShowReport(report)
        ' The 30 and 45 minutes of task a merge into one 01:15:00 row. Task b's hour is gone
        ' because that entry was marked.
        Assert.Equal({"a 01:15:00"}, list.Items.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(4).Text & " " & r.SubItems(3).Text))
    End Sub

    <Fact>
    Public Sub ComparerOrdersByDateElseByText()
        Dim early As New ListViewItem(New Date(2023, 12, 1).ToString()), late As New ListViewItem(New Date(2024, 3, 25).ToString())
        Assert.True(New ListViewItemComparer(0, SortOrder.Ascending).Compare(early, late) < 0)
        Assert.True(New ListViewItemComparer(0, SortOrder.Descending).Compare(early, late) > 0)
        ' Text that is not a date falls back to text order, so "b" sorts after "a".
        Assert.True(New ListViewItemComparer().Compare(New ListViewItem("b"), New ListViewItem("a")) > 0)
    End Sub

    <Fact>
    Public Sub PausedTicksAreDroppedAndZeroCountsFiveMinutes()
        Dim entry As New TimeEntry("ann", "t", New Project("Alpha", "", Nothing))
        Assert.Equal("00:05:00", entry.GetDurationText())
        entry.MarkPaused()
        Tick(entry)
        entry.ToggleTimer()
        Tick(entry)
        Assert.Equal("00:10:00", entry.GetDurationText())
    End Sub

    <Fact>
    Public Sub DateFilterScoresOneDay()
        Dim context As New ChartContext()
        context.Add(NewEntry("Alpha", "a", New Date(2024, 3, 25, 0, 0, 0), "00:30:00"))
        context.Add(NewEntry("Beta", "b", New Date(2024, 3, 25, 23, 59, 0), "01:00:00"))
        context.Add(NewEntry("Alpha", "a", New Date(2024, 3, 26, 0, 0, 0), "02:00:00"))
        ' Noon on the 25th selects both the 00:00 and the 23:59 entries, giving 0:30 + 1:00 =
        ' 01:30:00. The 26th's two hours are left out.
        Assert.Equal("01:30:00", New ItemCopier(New DateFilter(New Date(2024, 3, 25, 12, 0, 0), context)).GetTotalHrs())
    End Sub

    <Fact>
    Public Sub IdleOnlyBeyondTheLimit()
        Dim watcher As New IdleWatcher()
        ' With a limit of -1 one tick is enough to report idle. With Integer.MaxValue the watcher
        ' does not report idle after a tick.
        watcher.StartWatching(-1)
        Tick(watcher)
        Assert.True(watcher.IsIdle())
        watcher.StartWatching(Integer.MaxValue)
        Tick(watcher)
        Assert.False(watcher.IsIdle())
        watcher.StopWatching()
    End Sub

End Class
