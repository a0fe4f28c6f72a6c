''' <summary>
''' Rows use columns 0 date, 1 user, 2 project, 3 duration, 4 task. FindItem and ShowReport rely
''' on this order, and slot 5 stays empty.
''' </summary>
Friend NotInheritable Class ListViewController
    ''' <summary>
    ''' The list view whose rows this controller adds, merges, removes, sorts and shades.
    ''' </summary>
    Private pList As ListView
    Private pSelected As TimeEntry
    Private pTimer As Timer
    ''' <summary>
    ''' Whole minutes counted by Timer_Tick since the last StopTimer, shown on pLabel as a TimeSpan.
    ''' </summary>
    Private pMinutes As Double
    Private pLabel As Label
    ''' <summary>
    ''' Set by Pause and cleared by ToggleTimer; while it is set the timer keeps firing but its
    ''' ticks add nothing.
    ''' </summary>
    Private pPaused As Boolean
    Private pRunning As Boolean

    Friend Sub New(ByVal aList As ListView)
        pList = aList
        pMinutes = 0.0
        pTimer = New Timer
        ' One tick per minute (60000 ms), so each counted tick adds exactly one to pMinutes.
        pTimer.Interval = 60000
        AddHandler pTimer.Tick, AddressOf Timer_Tick
    End Sub

    ''' <summary>
    ''' Appends a single row without merging it into a matching row, unlike ShowReport.
    ''' </summary>
    Friend Sub AddItem(ByVal aEntry As TimeEntry)
        Dim cols(5) As String
        cols(0) = aEntry.GetStartDate()
        cols(1) = aEntry.GetUser()
        cols(2) = aEntry.GetClient().GetName()
        cols(3) = aEntry.GetDurationText()
        cols(4) = aEntry.GetTask()
        Dim item As New ListViewItem(cols)
        pList.Items.Add(item)
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch: each report entry is added or merged, rows matching marked
    ''' entries are dropped, then the rows are sorted by the date column and shaded.
    ''' </summary>
    Friend Sub ShowReport(ByVal aReport As Report)
        pList.Items.Clear()
        Dim cols(5) As String
        Dim item As ListViewItem
        Dim entry As Project
        Dim index As Integer
        Dim total, existing As TimeSpan

        ' Entries with the same date, user, project and task merge into one row with their
        ' durations summed. The duration format must produce text that TimeSpan.Parse accepts.
        For Each entry In aReport.GetEntries()
            cols(0) = entry.GetOwner().GetStartDate()
            cols(1) = entry.GetOwner().GetUser()
            cols(2) = entry.GetOwner().GetClient().GetName()
            cols(3) = entry.GetOwner().GetDurationText()
            cols(4) = entry.GetOwner().GetTask()
            item = New ListViewItem(cols)
            ' A match means the same date, user, project and task; the duration column is not
            ' compared.
            index = FindItem(item)
            If index >= 0 Then
                existing = TimeSpan.Parse(pList.Items(index).SubItems(3).Text)
                total = existing + TimeSpan.Parse(item.SubItems(3).Text)
                ' Example: an existing row of 30 minutes and a new entry of 45 give 75 minutes,
                ' written back in the same format GetDurationText uses.
                pList.Items(index).SubItems(3).Text = total.ToString(StringResolver.GetString(520704666))
            Else
                pList.Items.Add(item)
            End If
        Next

        ' Runs after merging, so a marked entry removes the whole merged row that shares its key,
        ' including durations summed from unmarked entries.
        RemoveMarked(aReport)
        ' The comparer gets column 0 and the list's current Sorting, so rows are ordered by their
        ' date text.
        pList.ListViewItemSorter = New ListViewItemComparer(0, pList.Sorting)
        pList.Sort()
        ShadeRows()
    End Sub

    Private Sub ShadeRows()
        ' Step 2 colours rows 0, 2, 4 and so on; because it runs after Sort, the banding follows
        ' the sorted order.
        For i As Integer = 0 To pList.Items.Count - 1 Step 2
            pList.Items(i).BackColor = Color.WhiteSmoke
        Next
    End Sub

    ''' <summary>
    ''' Removes at most one row per marked entry, found by the same key that FindItem compares.
    ''' </summary>
    Private Sub RemoveMarked(ByVal aReport As Report)
        Dim cols(5) As String
        Dim item As ListViewItem
        Dim entry As Project
        Dim index As Integer

        For Each entry In aReport.GetMarked()
            cols(0) = entry.GetOwner().GetStartDate()
            cols(1) = entry.GetOwner().GetUser()
            cols(2) = entry.GetOwner().GetClient().GetName()
            cols(3) = entry.GetOwner().GetDurationText()
            cols(4) = entry.GetOwner().GetTask()
            item = New ListViewItem(cols)
            index = FindItem(item)
            If index >= 0 Then
                pList.Items.RemoveAt(index)
            End If
        Next
    End Sub

    ''' <summary>
    ''' A linear scan that returns the index of the last row whose columns 0, 1, 2 and 4 equal those
    ''' of aItem, or -1 when no row matches or the list is empty.
    ''' </summary>
    Private Function FindItem(ByVal aItem As ListViewItem) As Integer
        Dim task, client As String
        Dim index As Integer
        Dim started As String = aItem.SubItems(0).Text
        Dim user As String = aItem.SubItems(1).Text
        client = aItem.SubItems(2).Text
        task = aItem.SubItems(4).Text
        index = -1
        For i As Integer = 0 To pList.Items.Count - 1
            ' And rather than AndAlso, so all four comparisons run for every row.
            If pList.Items(i).SubItems(0).Text = started And pList.Items(i).SubItems(1).Text = user And pList.Items(i).SubItems(2).Text = client And pList.Items(i).SubItems(4).Text = task Then
                index = i
            End If
        Next
        Return index
    End Function

    Friend Sub LoadReport(ByVal aReport As Report)
        ShowReport(aReport)
    End Sub

    Friend Function GetSelected() As TimeEntry
        Return pSelected
    End Function

    Friend Function IsPaused() As Boolean
        Return pPaused
    End Function

    Friend Function IsRunning() As Boolean
        Return pRunning
    End Function

    Private Function GetElapsedText() As String
        Return pMinutes.ToString()
    End Function

    Friend Sub SetSelected(ByVal aVal As TimeEntry)
        pSelected = aVal
    End Sub

    Private Function GetTimer() As Timer
        Return pTimer
    End Function

    Friend Sub SetStatusLabel(ByRef aLabel As Label)
        pLabel = aLabel
    End Sub

    ''' <summary>
    ''' When paused this only clears the flag, because the timer never stopped. Otherwise it starts
    ''' the timer and writes the label, so SetStatusLabel must be called first.
    ''' </summary>
    Friend Sub ToggleTimer()
        If pPaused Then
            pPaused = False
        Else
            GetTimer().Start()
            pRunning = True
            pLabel.Text = StringResolver.GetString(520715757)
        End If
    End Sub

    ''' <summary>
    ''' Clears the count so the next start shows time from zero; pPaused is left unchanged.
    ''' </summary>
    Friend Sub StopTimer()
        GetTimer().Stop()
        pMinutes = 0
        pRunning = False
    End Sub

    ''' <summary>
    ''' Does not stop the timer; Timer_Tick skips counting while the flag is set.
    ''' </summary>
    Friend Sub Pause()
        pPaused = True
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' A tick counts only when the timer is not paused, an entry is selected and a label is
        ' set; otherwise that minute is not added.
        If Not pPaused AndAlso pSelected IsNot Nothing AndAlso pLabel IsNot Nothing Then
            pMinutes += 1
            ' Example: after 90 counted ticks pMinutes is 90, and the label shows a TimeSpan of
            ' one hour thirty minutes.
            pLabel.Text = TimeSpan.FromMinutes(pMinutes).ToString(StringResolver.GetString(520704666))
        End If
    End Sub

End Class
