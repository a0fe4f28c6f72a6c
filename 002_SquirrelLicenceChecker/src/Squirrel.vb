' Holds the application's settings, timed work entries and reports, and writes reports to Excel
' and CSV files. AppSettings2 starts from built-in defaults, lets LoadSettings override them from
' a key=value file, and writes them back with SaveSettings. Each TimeEntry adds five minutes to
' its elapsed time on every tick of its own five-minute timer unless paused, and supplies the
' date, user, project, duration and task text used for rows. A Report gathers Project entries and
' marked projects, and its ReportWriter turns the projects of a ChartContext into the same five
' columns for a spreadsheet or CSV file. IdleWatcher, DateCollector, ProjectNames and
' CacheRefresher are small helpers built around a timer, a chart context, a store and the main
' form.
Imports System.IO

#Region "CLASSES"

Friend NotInheritable Class AppSettings2

    ''' <summary>
    ''' Default save folder: the user's Pictures folder joined with a resolved suffix. The
    ''' constructor compares pSaveFolder against it after loading.
    ''' </summary>
    Private pDefaultDir As String
    Private pTrackingEnabled As Boolean
    Private pConfirmExit As Boolean
    Private pShowTooltips As Boolean
    Private pMinimizeToTray As Boolean
    Private pNote As String
    Private pSaveFolder As String
    Private pReminderMinutes As Integer
    Private pShowTotals As Boolean
    Private pShowAverages As Boolean
    Private pSnapMinutes As Integer

    'Defaults - constructor called when software starts, used to initialize variables with default or first time settings
    Friend Sub New()

        'initalize defaults
        pDefaultDir = My.Computer.FileSystem.SpecialDirectories.MyPictures & StringResolver.GetString(520712662)

        pTrackingEnabled = True
        pConfirmExit = True
        pShowTooltips = True
        pMinimizeToTray = False

        pNote = String.Empty

        ' The save folder starts equal to the default, so the check after LoadSettings can tell
        ' whether the file replaced it.
        pSaveFolder = pDefaultDir

        pReminderMinutes = 60

        pShowTotals = False
        pShowAverages = True
        ' LoadSettings, called next, may override this value and every other default set above.
        pSnapMinutes = 5

        'read settings from file (if file exists) - override the above defaults
        Me.LoadSettings()

        'Check if directory exists in system
        If pSaveFolder = pDefaultDir Then
            ' Only a folder still at the default is created here; a folder read from the settings
            ' file is not checked. A creation failure is shown to the user, and construction still
            ' completes.
            If Directory.Exists(pSaveFolder) = False Then
                'directory doesnt exist, create one
                Try
                    'create the new directory
                    Directory.CreateDirectory(pSaveFolder)
                Catch ex As Exception
                    'tell user the directory cant be created
                    Dim inst As New MessageDialog(StringResolver.GetString(520703737), ex.Message, MessageKind.TypeError)
                    inst.ShowMessage()

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes a header line, then one prefixed line per setting. The StreamWriter constructor
    ''' truncates any existing file, so the whole file is replaced each time, and any failure is
    ''' shown in a dialog and not rethrown.
    ''' </summary>
    Friend Sub SaveSettings()
        Try
            'overwrite the settings file
            Dim writeIt As New StreamWriter(PathHelper.LogPath())
            writeIt.WriteLine(StringResolver.GetString(520712645))
            writeIt.WriteLine(StringResolver.GetString(520712636) & GetTrackingEnabled().ToString)
            writeIt.WriteLine(StringResolver.GetString(520712606) & GetShowTooltips().ToString)
            writeIt.WriteLine(StringResolver.GetString(520712552) & GetConfirmExit().ToString)
            writeIt.WriteLine(StringResolver.GetString(520712517) & GetMinimizeToTray().ToString)
            writeIt.WriteLine(StringResolver.GetString(520712481) & GetNote())
            writeIt.WriteLine(StringResolver.GetString(520712469) & GetReminderMinutes().ToString)
            writeIt.WriteLine(StringResolver.GetString(520712456) & GetSaveFolder())
            writeIt.WriteLine(StringResolver.GetString(520712417) & GetShowTotals().ToString)
            writeIt.WriteLine(StringResolver.GetString(520712404) & GetShowAverages().ToString)
            writeIt.WriteLine(StringResolver.GetString(520712375) & GetSnapMinutes().ToString)
            writeIt.Close()

        Catch ex As Exception
            'cant open file for write
            Dim inst As New MessageDialog(StringResolver.GetString(520712343), ex.Message, MessageKind.TypeError)
            inst.ShowMessage()

        End Try
    End Sub

    ''' <summary>
    ''' Reads the settings file line by line if it exists; a missing file leaves every field as it
    ''' was. Lines starting with a resolved comment prefix are skipped, and lines whose key matches
    ''' none of the ten known keys are ignored.
    ''' </summary>
    Friend Sub LoadSettings()
        Dim line As String
        Dim parts() As String
        If File.Exists(PathHelper.LogPath()) Then
            'file exists reading in settings
            Dim reader As StreamReader = Nothing

            Try
                reader = New StreamReader(PathHelper.LogPath())
                Do While reader.Peek <> -1
                    line = reader.ReadLine()

                    'check for NOT comment else read in data
                    If (line.StartsWith(StringResolver.GetString(520712306)) = False) Then

                        ' Split on every '=', so only the text up to a second '=' reaches the
                        ' setter; for example, a=b=c stores b. A line that is just a matching key
                        ' has no parts(1) and throws.
                        parts = line.Split("="c)

                        ' A value that fails to parse throws and ends the loop. Settings read
                        ' before that line keep their new values, and later ones keep their
                        ' defaults.
                        If parts(0).Equals(StringResolver.GetString(520712314)) Then
                            SetTrackingEnabled(Boolean.Parse(parts(1)))
                        ElseIf parts(0).Equals(StringResolver.GetString(520712277)) Then
                            SetShowTooltips(Boolean.Parse(parts(1)))
                        ElseIf parts(0).Equals(StringResolver.GetString(520712224)) Then
                            SetConfirmExit(Boolean.Parse(parts(1)))
                        ElseIf parts(0).Equals(StringResolver.GetString(520712222)) Then
                            SetMinimizeToTray(Boolean.Parse(parts(1)))
                        ElseIf parts(0).Equals(StringResolver.GetString(520713211)) Then
                            SetNote(parts(1))
                        ElseIf parts(0).Equals(StringResolver.GetString(520713192)) Then
                            ' Some keys set fields directly and others go through setters; both
                            ' only assign the value.
                            pReminderMinutes = Integer.Parse(parts(1))
                        ElseIf parts(0).Equals(StringResolver.GetString(520713180)) Then
                            pSaveFolder = parts(1)
                        ElseIf parts(0).Equals(StringResolver.GetString(520713142)) Then
                            pShowTotals = Boolean.Parse(parts(1))
                        ElseIf parts(0).Equals(StringResolver.GetString(520713130)) Then
                            pShowAverages = Boolean.Parse(parts(1))
                        ElseIf parts(0).Equals(StringResolver.GetString(520713094)) Then
                            pSnapMinutes = Integer.Parse(parts(1))
                        End If

                    End If

                Loop
                ' Cleared after a normal close so the Finally block does not close the reader a
                ' second time.
                reader.Close()
                reader = Nothing

            Catch ex As Exception
                'cant open file
                Dim inst As New MessageDialog(StringResolver.GetString(520713063), ex.Message, MessageKind.TypeError)
                inst.ShowMessage()

            Finally
                ' A read that stopped on a bad value closes the file as well.
                If reader IsNot Nothing Then reader.Close()
            End Try

        End If

    End Sub

    Friend Function GetShowTooltips() As Boolean
        Return pShowTooltips
    End Function

    Friend Sub SetShowTooltips(ByVal aVal As Boolean)
        pShowTooltips = aVal
    End Sub

    Friend Function GetMinimizeToTray() As Boolean
        Return pMinimizeToTray
    End Function

    Friend Sub SetMinimizeToTray(ByVal aVal As Boolean)
        pMinimizeToTray = aVal
    End Sub

    Friend Function GetConfirmExit() As Boolean
        Return pConfirmExit
    End Function

    Friend Sub SetConfirmExit(ByVal aVal As Boolean)
        pConfirmExit = aVal
    End Sub

    Friend Function GetTrackingEnabled() As Boolean
        Return pTrackingEnabled
    End Function

    Friend Sub SetTrackingEnabled(ByVal aVal As Boolean)
        pTrackingEnabled = aVal
    End Sub

    Friend Function GetNote() As String
        Return pNote
    End Function

    Friend Sub SetNote(ByVal aVal As String)
        pNote = aVal
    End Sub

    Friend Function GetReminderMinutes() As Integer
        Return pReminderMinutes
    End Function

    Friend Sub SetReminderMinutes(ByVal aVal As Integer)
        pReminderMinutes = aVal
    End Sub

    Friend Function GetSaveFolder() As String
        Return pSaveFolder
    End Function

    Friend Sub SetSaveFolder(ByVal aVal As String)
        pSaveFolder = aVal
    End Sub

    Friend Function GetShowTotals() As Boolean
        Return pShowTotals
    End Function

    Friend Sub SetShowTotals(ByVal aVal As Boolean)
        pShowTotals = aVal
    End Sub

    Friend Function GetSnapMinutes() As Integer
        Return pSnapMinutes
    End Function

    Friend Sub SetSnapMinutes(ByVal aVal As Integer)
        pSnapMinutes = aVal
    End Sub

    Friend Function GetShowAverages() As Boolean
        Return pShowAverages
    End Function

    Friend Sub SetShowAverages(ByVal aVal As Boolean)
        pShowAverages = aVal
    End Sub

End Class

Friend NotInheritable Class CacheRefresher
    Private pForm As MainForm

    Friend Sub New(ByVal aForm As MainForm)
        pForm = aForm
    End Sub

    ''' <summary>
    ''' Calls GetChartContext on the form and discards the result, so only the effect of that call
    ''' matters.
    ''' </summary>
    Friend Sub Refresh()
        pForm.GetChartContext()
    End Sub

End Class

''' <summary>
''' Polls the system idle time on a timer and keeps the latest comparison against a limit; IsIdle
''' reports what the most recent tick found.
''' </summary>
Friend NotInheritable Class IdleWatcher
    Private pTimer As Timer
    Private pIsIdle As Boolean
    Private pLimit As Integer

    Friend Sub New()
        pTimer = New Timer()
        ' The tick handler is attached here, but the interval and the limit are set only by
        ' StartWatching.
        AddHandler pTimer.Tick, AddressOf Timer_Tick
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' The comparison is strict, so an idle time equal to pLimit counts as active. pLimit is in
        ' whatever unit GetIdleTime returns.
        If SquirrelWin32.Win32.GetIdleTime() > pLimit Then
            pIsIdle = True
        Else
            pIsIdle = False
        End If
    End Sub

    Friend Sub StartWatching(ByVal aLimit As Integer)
        ' Polls every 9000 ms, so IsIdle can lag the real state by up to about nine seconds.
        pTimer.Interval = 9000
        pLimit = aLimit
        pTimer.Start()
    End Sub

    ''' <summary>
    ''' Stopping leaves pIsIdle at its last value.
    ''' </summary>
    Friend Sub StopWatching()
        pTimer.Stop()
    End Sub

    ''' <summary>
    ''' False until the first tick after StartWatching.
    ''' </summary>
    Friend Function IsIdle() As Boolean
        Return pIsIdle
    End Function

End Class

''' <summary>
''' One timed piece of work for a user, task and project. It counts elapsed minutes in five-minute
''' steps and exposes its start date, duration and task for rows and for the ITask interface.
''' </summary>
Friend NotInheritable Class TimeEntry
    Implements Interfaces.ITask
    Private pUser As String
    Private pTask As String
    Private pTimeStart As Date
    Private pPaused As Boolean
    Private pProject As Project
    ''' <summary>
    ''' Elapsed minutes. Ticks add five at a time, and the second constructor can set any parsed
    ''' value.
    ''' </summary>
    Private pElapsed As Double
    Private WithEvents pTimer As Timer
    Private pRecord As ApplicationInfo

    Friend Sub New(ByVal aUser As String, ByVal aTask As String, ByVal aVal As Project)
        pElapsed = 0.0
        pUser = aUser
        pTask = aTask
        pTimeStart = Date.Now
        pProject = aVal
        pTimer = New Timer
        ' 300000 ms is five minutes, matching the five minutes added per tick in Timer_Tick.
        pTimer.Interval = 300000
        AddHandler pTimer.Tick, AddressOf Timer_Tick
        ' The record takes the start date text from GetStartDate, so pTimeStart must be set before
        ' this line.
        pRecord = CreateRecord(aUser, aTask, aVal.GetName(), Me.GetStartDate())
    End Sub

    Friend Sub New(ByVal aUser As String, ByVal aTask As String, ByVal aVal As Project, ByVal aStart As String, ByVal aElapsed As String)
        pElapsed = 0.0
        pUser = aUser
        pTask = aTask
        pProject = aVal
        ' Both texts must parse or the constructor throws; for example, an elapsed text of 01:30
        ' gives 90 minutes.
        pTimeStart = Date.Parse(aStart)
        pElapsed = TimeSpan.Parse(aElapsed).TotalMinutes
        pTimer = New Timer
        pTimer.Interval = 300000
        AddHandler pTimer.Tick, AddressOf Timer_Tick
        ' Unlike the first constructor, this one passes aStart to the record exactly as given
        ' rather than reformatted by GetStartDate.
        pRecord = CreateRecord(aUser, aTask, aVal.GetName(), aStart)

    End Sub

    Private Function CreateRecord(ByVal aUser As String, ByVal aTask As String, ByVal aName As String, ByVal aDate As String) As ApplicationInfo
        Dim record As New ApplicationInfo(aDate, aUser, aName, aTask)
        Return record
    End Function

    Friend Function GetRecord() As ApplicationInfo
        Return pRecord
    End Function

    Friend Function GetClient() As Project
        Return pProject
    End Function

    Friend Sub SetClient(ByVal aVal As Project)
        pProject = aVal
    End Sub

    Friend Function IsPaused() As Boolean
        Return pPaused
    End Function

    Friend Function GetUser() As String
        Return pUser
    End Function
    Friend Function GetTask() As String
        Return pTask
    End Function
    Friend Function GetStartDate() As String
        Return pTimeStart.ToString(StringResolver.GetString(520704443))
    End Function
    Friend Function GetStartTime() As String
        Return pTimeStart.ToString(StringResolver.GetString(520714543))
    End Function
    Friend Function GetDurationText() As String
        ' A zero duration is raised to five minutes and stored, so a fresh entry reports five
        ' minutes here and afterwards rather than zero.
        If pElapsed = 0.0 Then pElapsed = 5.0
        Return TimeSpan.FromMinutes(pElapsed).ToString(StringResolver.GetString(520704666))
    End Function

    ''' <summary>
    ''' Returns zero for a fresh entry until GetDurationText or a tick has raised it.
    ''' </summary>
    Friend Function GetMinutes() As Double
        Return pElapsed
    End Function

    ''' <summary>
    ''' The start day as DateFilter matches it.
    ''' </summary>
    Friend Function GetDateText() As String
        ' In .NET custom formats the / is replaced by the current culture's date separator.
        Return pTimeStart.ToString("yyyy/MM/dd")
    End Function

    ''' <summary>
    ''' The ITask members delegate to the getters, so TaskDate uses the resolved start date format
    ''' and not GetDateText.
    ''' </summary>
    Friend ReadOnly Property TaskDate As String Implements Interfaces.ITask.TaskDate
        Get
            Return GetStartDate()
        End Get
    End Property

    Friend ReadOnly Property Description As String Implements Interfaces.ITask.Description
        Get
            Return GetTask()
        End Get
    End Property

    Friend ReadOnly Property DurationInMinutes As Double Implements Interfaces.ITask.DurationInMinutes
        Get
            Return GetMinutes()
        End Get
    End Property

    ''' <summary>
    ''' Throws if the text does not parse as a date; the record keeps the date it was created with.
    ''' </summary>
    Friend Sub SetStart(ByVal aDate As String)
        pTimeStart = Date.Parse(aDate)
    End Sub

    ''' <summary>
    ''' After a reset, GetDurationText reports five minutes again rather than zero.
    ''' </summary>
    Friend Sub ResetMinutes()
        pElapsed = 0
    End Sub

    ''' <summary>
    ''' Resuming from a pause only clears the flag, because the timer kept running; otherwise the
    ''' timer is started.
    ''' </summary>
    Friend Sub ToggleTimer()
        If pPaused Then
            pPaused = False
        Else
            pTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Clears the pause flag so the next ToggleTimer starts the timer instead of only unpausing.
    ''' </summary>
    Friend Sub StopTimer()
        pTimer.Stop()
        If pPaused Then pPaused = False
    End Sub

    Friend Sub MarkPaused()
        pPaused = True
    End Sub

    ''' <summary>
    ''' Each tick adds five minutes unless the entry is paused; a paused tick is not counted.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs)

        If pPaused = False Then
            pElapsed += 5
        End If

    End Sub

End Class

''' <summary>
''' Collects Project entries and marked projects for one named period and exports them through a
''' ReportWriter.
''' </summary>
Friend NotInheritable Class Report
    Private pEntries As ArrayList
    Private pStore As ProjectStore
    Private pName As String
    Private vPresetRep As Boolean
    Private pRepType As String
    Private pForm As MainForm
    Private pMarked As ArrayList
    Private pTitle As String

    Friend Sub New(ByVal aStore As ProjectStore, ByVal aForm As MainForm)
        pEntries = New ArrayList
        pMarked = New ArrayList
        pStore = aStore
        ' The name is the current date in a resolved format; GetDate and GetDateLabel both return
        ' it.
        pName = Date.Now.ToString(StringResolver.GetString(520700627))
        ' The report type is set to the same text as the name.
        pRepType = Me.GetDate()
        pForm = aForm
    End Sub

    ''' <summary>
    ''' pRepType and pTitle stay Nothing here; only SetTitle later sets the title.
    ''' </summary>
    Friend Sub New(ByVal aStore As ProjectStore, ByVal aName As String, ByVal aForm As MainForm)
        pStore = aStore
        pName = aName
        pEntries = New ArrayList
        pForm = aForm
        pMarked = New ArrayList
    End Sub

    Friend Sub SetTitle(ByVal aVal As String)
        pTitle = aVal
    End Sub

    ''' <summary>
    ''' Sets the marked flag on the caller's project and keeps that same instance, unlike AddEntry.
    ''' </summary>
    Friend Sub AddMarked(ByVal aVal As Project)
        aVal.SetMarked(True)
        pMarked.Add(aVal)
    End Sub

    Friend Sub AddEntry(ByVal aVal As Project)
        ' Stores what Clone returns rather than aVal itself.
        pEntries.Add(aVal.Clone())
    End Sub

    Friend Function GetDate() As String
        Return pName
    End Function

    Friend Function GetTitle() As String
        Return pTitle
    End Function

    Friend Function GetDateLabel() As String
        Return pName
    End Function

    Friend Function GetEntries() As ArrayList
        Return pEntries
    End Function

    Friend Function GetCatalog() As ChartContext
        Return pForm.GetChartContext()
    End Function

    Friend Function GetMarked() As ArrayList
        Return pMarked
    End Function

    ''' <summary>
    ''' The PeriodLabel built from the format supplies both the dialog's file filter and the format
    ''' that picks the writer method.
    ''' </summary>
    Friend Sub Export(ByVal aFormat As ExportFormat, ByVal aChart As ChartContext, ByVal aImage As Image)
        Dim period As New PeriodLabel(aFormat)
        Export(aChart, period, aImage)
    End Sub

    Private Sub Export(ByVal aChart As ChartContext, ByVal aPeriod As PeriodLabel, ByVal aImage As Image)
        Dim filter As String
        Dim writer As ReportWriter
        Dim dialog As New SaveFileDialog()
        filter = aPeriod.GetLabel()
        ' The suggested file name is the current date in the same format as entry start dates.
        dialog.FileName = Date.Now.ToString(StringResolver.GetString(520704443))
        dialog.Title = StringResolver.GetString(520700531)
        dialog.Filter = filter
        ' A cancelled dialog writes nothing, and so does a format not listed in the Select Case.
        ' The dialog is disposed in every case.
        If dialog.ShowDialog() = DialogResult.OK Then
            writer = New ReportWriter(Me)
            Select Case aPeriod.GetFormat()
                Case ExportFormat.Excel
                    writer.Write(dialog.FileName, aChart)
                Case ExportFormat.ExcelWithChart
                    writer.Write(dialog.FileName, aChart, aImage)
                Case ExportFormat.Csv
                    writer.WriteText(dialog.FileName, aChart)
            End Select
        End If
        dialog.Dispose()
    End Sub

    ''' <summary>
    ''' Saves through the store rather than to a chosen file.
    ''' </summary>
    Friend Sub SaveAll()
        Dim writer As New ReportWriter(Me)
        writer.Write(pStore)
    End Sub

    ''' <summary>
    ''' Turns report data into files or store records. The parameterless constructor leaves pReport
    ''' as Nothing, so the store overload needs the other constructor.
    ''' </summary>
    Public NotInheritable Class ReportWriter
        Private pReport As Report

        Public Sub New(ByVal aReport As Report)
            pReport = aReport
        End Sub

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Writes one row per entry to an Excel file: the old format for a name ending in .xls in
        ''' any case, the new one for any other.
        ''' </summary>
        Friend Sub Write(ByVal aFile As String, ByVal aChart As ChartContext)
            Write(aFile, aChart, Nothing)
        End Sub

        ''' <summary>
        ''' As above, with the image placed beside the rows when one is given.
        ''' </summary>
        Friend Sub Write(ByVal aFile As String, ByVal aChart As ChartContext, ByVal aImage As Image)
            Dim book As NPOI.SS.UserModel.IWorkbook
            If aFile.EndsWith(".xls", StringComparison.OrdinalIgnoreCase) Then
                book = New NPOI.HSSF.UserModel.HSSFWorkbook()
            Else
                book = New NPOI.XSSF.UserModel.XSSFWorkbook()
            End If
            ' One default sheet: row i gets the ith entry, and cell j gets its jth column.
            Dim sheet As NPOI.SS.UserModel.ISheet = book.CreateSheet()
            Dim rows As List(Of String()) = GetRows(aChart)
            For i As Integer = 0 To rows.Count - 1
                Dim row As NPOI.SS.UserModel.IRow = sheet.CreateRow(i)
                For j As Integer = 0 To rows(i).Length - 1
                    row.CreateCell(j).SetCellValue(rows(i)(j))
                Next
            Next
            If aImage IsNot Nothing Then
                ' The image is encoded as PNG in memory and added to the workbook's pictures.
                Dim png As New MemoryStream()
                aImage.Save(png, Imaging.ImageFormat.Png)
                Dim picture As Integer = book.AddPicture(png.ToArray(), NPOI.SS.UserModel.PictureType.PNG)
                Dim anchor As NPOI.SS.UserModel.IClientAnchor = book.GetCreationHelper().CreateClientAnchor()
                ' Col1 is zero-based, so the picture starts in the seventh column, leaving one
                ' blank column after the five data columns.
                anchor.Col1 = 6
                ' Resize with no arguments scales the picture to its own size from the anchor's
                ' top-left cell.
                sheet.CreateDrawingPatriarch().CreatePicture(anchor, picture).Resize()
            End If
            ' FileMode.Create replaces any existing file with the same name.
            Using stream As New FileStream(aFile, FileMode.Create)
                book.Write(stream)
            End Using
        End Sub

        ''' <summary>
        ''' Writes one row per entry to a CSV file, each field in quotes.
        ''' </summary>
        Friend Sub WriteText(ByVal aFile As String, ByVal aChart As ChartContext)
            Using writer As New StreamWriter(aFile)
                For Each cols As String() In GetRows(aChart)
                    ' Quotes inside a field are doubled, so a value a"b becomes "a""b". Fields are
                    ' joined by commas, with no header row.
                    writer.WriteLine(String.Join(",", cols.Select(Function(c) """" & c.Replace("""", """""") & """")))
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Saves the report's unmarked entries into the store under the report's date.
        ''' </summary>
        Friend Sub Write(ByVal aStore As ProjectStore)
            aStore.SaveTimeSheet(pReport)
        End Sub

        ''' <summary>
        ''' Date, user, project, duration and task of each entry.
        ''' </summary>
        Private Shared Function GetRows(ByVal aChart As ChartContext) As List(Of String())
            Dim rows As New List(Of String())
            Dim entry As Project
            For Each entry In aChart.AvailableProjects
                ' Column 2 is the project's own name, whereas the list view shows the owner's
                ' client name.
                rows.Add(New String() {entry.GetOwner().GetStartDate(), entry.GetOwner().GetUser(), entry.GetName(), entry.GetOwner().GetDurationText(), entry.GetOwner().GetTask()})
            Next
            Return rows
        End Function

        Friend NotInheritable Class ReportStreamWriter
            Private pWriter As StreamWriter

            Public Sub New(ByVal aWriter As StreamWriter)
                pWriter = aWriter
            End Sub
        End Class

    End Class

End Class

Friend NotInheritable Class DateCollector
    Private pChart As ChartContext

    Friend Sub New(ByVal aChart As ChartContext)
        pChart = aChart
    End Sub

    ''' <summary>
    ''' Lists each distinct start day once, in the order first seen. Each start date text is parsed
    ''' and reformatted in the same format, so two entries on the same day give one item.
    ''' </summary>
    Friend Function CollectDates() As List(Of String)
        Dim dates As New List(Of String)
        Dim startDay As Date
        Dim entry As Project
        For Each entry In pChart.AvailableProjects
            startDay = Date.Parse(entry.GetOwner().GetStartDate())
            ' Contains scans the list, so the cost grows with the square of the number of distinct
            ' days.
            If Not dates.Contains(startDay.ToString(StringResolver.GetString(520704443))) Then
                dates.Add(startDay.ToString(StringResolver.GetString(520704443)))
            End If
        Next
        Return dates
    End Function

End Class

Friend NotInheritable Class ProjectNames
    Private pNames As List(Of String)
    Private pStore As ProjectStore

    Friend Sub New(ByVal aStore As ProjectStore)
        ' The names are fetched once here; GetNames returns that list without asking the store
        ' again.
        pNames = aStore.GetProjectNames()
        pStore = aStore
    End Sub

    Friend Function GetNames() As List(Of String)
        Return pNames
    End Function

    Friend Function GetSource() As ProjectStore
        Return pStore
    End Function

End Class

#End Region
