<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.ToolBar = New System.Windows.Forms.ToolStrip()
        Me.NewProjectButton = New System.Windows.Forms.ToolStripButton()
        Me.ProjectInfoButton = New System.Windows.Forms.ToolStripButton()
        Me.NewTaskButton = New System.Windows.Forms.ToolStripButton()
        Me.StartButton = New System.Windows.Forms.ToolStripButton()
        Me.PauseButton = New System.Windows.Forms.ToolStripButton()
        Me.StopButton = New System.Windows.Forms.ToolStripButton()
        Me.PastEntryButton = New System.Windows.Forms.ToolStripButton()
        Me.EditButton = New System.Windows.Forms.ToolStripButton()
        Me.RemoveButton = New System.Windows.Forms.ToolStripButton()
        Me.NewSheetButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveSheetButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenSheetButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportProjectButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportSheetButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ExportExcelItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportChartItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportCsvItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisterButton = New System.Windows.Forms.ToolStripButton()
        Me.ProjectLabel = New System.Windows.Forms.Label()
        Me.ProjectSelection = New System.Windows.Forms.ComboBox()
        Me.EntryList = New System.Windows.Forms.ListView()
        Me.DateColumn = New System.Windows.Forms.ColumnHeader()
        Me.UserColumn = New System.Windows.Forms.ColumnHeader()
        Me.ProjectColumn = New System.Windows.Forms.ColumnHeader()
        Me.DurationColumn = New System.Windows.Forms.ColumnHeader()
        Me.TaskColumn = New System.Windows.Forms.ColumnHeader()
        Me.ProjectChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TimerLabel = New System.Windows.Forms.Label()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.SummaryLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.IdleTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolBar.SuspendLayout()
        CType(Me.ProjectChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewProjectButton, Me.ProjectInfoButton, Me.NewTaskButton, Me.StartButton, Me.PauseButton, Me.StopButton, Me.PastEntryButton, Me.EditButton, Me.RemoveButton, Me.NewSheetButton, Me.SaveSheetButton, Me.OpenSheetButton, Me.ExportProjectButton, Me.ExportSheetButton, Me.RegisterButton})
        Me.ToolBar.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(784, 48)
        Me.ToolBar.TabIndex = 0
        '
        'NewProjectButton
        '
        Me.NewProjectButton.Name = "NewProjectButton"
        Me.NewProjectButton.Text = "New project"
        '
        'ProjectInfoButton
        '
        Me.ProjectInfoButton.Name = "ProjectInfoButton"
        Me.ProjectInfoButton.Text = "Project info"
        '
        'NewTaskButton
        '
        Me.NewTaskButton.Name = "NewTaskButton"
        Me.NewTaskButton.Text = "New task"
        '
        'StartButton
        '
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Text = "Start"
        '
        'PauseButton
        '
        Me.PauseButton.Name = "PauseButton"
        Me.PauseButton.Text = "Pause"
        '
        'StopButton
        '
        Me.StopButton.Name = "StopButton"
        Me.StopButton.Text = "Stop"
        '
        'PastEntryButton
        '
        Me.PastEntryButton.Name = "PastEntryButton"
        Me.PastEntryButton.Text = "Add entry"
        '
        'EditButton
        '
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Text = "Edit"
        '
        'RemoveButton
        '
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Text = "Remove"
        '
        'NewSheetButton
        '
        Me.NewSheetButton.Name = "NewSheetButton"
        Me.NewSheetButton.Text = "New timesheet"
        '
        'SaveSheetButton
        '
        Me.SaveSheetButton.Name = "SaveSheetButton"
        Me.SaveSheetButton.Text = "Save timesheet"
        '
        'OpenSheetButton
        '
        Me.OpenSheetButton.Name = "OpenSheetButton"
        Me.OpenSheetButton.Text = "Open timesheet"
        '
        'ExportProjectButton
        '
        Me.ExportProjectButton.Name = "ExportProjectButton"
        Me.ExportProjectButton.Text = "Export project"
        '
        'ExportSheetButton
        '
        Me.ExportSheetButton.Name = "ExportSheetButton"
        Me.ExportSheetButton.Text = "Export timesheet"
        Me.ExportSheetButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportExcelItem, Me.ExportChartItem, Me.ExportCsvItem})
        '
        'RegisterButton
        '
        Me.RegisterButton.Name = "RegisterButton"
        Me.RegisterButton.Text = "Register"
        '
        'ExportExcelItem
        '
        Me.ExportExcelItem.Name = "ExportExcelItem"
        Me.ExportExcelItem.Text = "Excel"
        '
        'ExportChartItem
        '
        Me.ExportChartItem.Name = "ExportChartItem"
        Me.ExportChartItem.Text = "Excel with chart"
        '
        'ExportCsvItem
        '
        Me.ExportCsvItem.Name = "ExportCsvItem"
        Me.ExportCsvItem.Text = "CSV"
        '
        'ProjectLabel
        '
        Me.ProjectLabel.AutoSize = True
        Me.ProjectLabel.Location = New System.Drawing.Point(12, 59)
        Me.ProjectLabel.Name = "ProjectLabel"
        Me.ProjectLabel.Size = New System.Drawing.Size(43, 13)
        Me.ProjectLabel.TabIndex = 1
        Me.ProjectLabel.Text = "Project:"
        '
        'ProjectSelection
        '
        Me.ProjectSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProjectSelection.FormattingEnabled = True
        Me.ProjectSelection.Location = New System.Drawing.Point(61, 56)
        Me.ProjectSelection.Name = "ProjectSelection"
        Me.ProjectSelection.Size = New System.Drawing.Size(250, 21)
        Me.ProjectSelection.TabIndex = 2
        '
        'EntryList
        '
        Me.EntryList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EntryList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.DateColumn, Me.UserColumn, Me.ProjectColumn, Me.DurationColumn, Me.TaskColumn})
        Me.EntryList.FullRowSelect = True
        Me.EntryList.HideSelection = False
        Me.EntryList.Location = New System.Drawing.Point(12, 83)
        Me.EntryList.MultiSelect = False
        Me.EntryList.Name = "EntryList"
        Me.EntryList.Size = New System.Drawing.Size(420, 320)
        Me.EntryList.TabIndex = 3
        Me.EntryList.UseCompatibleStateImageBehavior = False
        Me.EntryList.View = System.Windows.Forms.View.Details
        '
        'DateColumn
        '
        Me.DateColumn.Text = "Date"
        Me.DateColumn.Width = 120
        '
        'UserColumn
        '
        Me.UserColumn.Text = "User"
        Me.UserColumn.Width = 70
        '
        'ProjectColumn
        '
        Me.ProjectColumn.Text = "Project"
        Me.ProjectColumn.Width = 80
        '
        'DurationColumn
        '
        Me.DurationColumn.Text = "Duration"
        Me.DurationColumn.Width = 60
        '
        'TaskColumn
        '
        Me.TaskColumn.Text = "Task"
        Me.TaskColumn.Width = 85
        '
        'ProjectChart
        '
        Me.ProjectChart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea1.Name = "ChartArea1"
        Me.ProjectChart.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend"
        Me.ProjectChart.Legends.Add(Legend1)
        Me.ProjectChart.Location = New System.Drawing.Point(438, 83)
        Me.ProjectChart.Name = "ProjectChart"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column
        Series1.Legend = "Legend"
        Series1.Name = "Series 1"
        Series1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Pastel
        Me.ProjectChart.Series.Add(Series1)
        Me.ProjectChart.Size = New System.Drawing.Size(334, 320)
        Me.ProjectChart.TabIndex = 4
        '
        'TimerLabel
        '
        Me.TimerLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TimerLabel.Location = New System.Drawing.Point(12, 410)
        Me.TimerLabel.Name = "TimerLabel"
        Me.TimerLabel.Size = New System.Drawing.Size(420, 18)
        Me.TimerLabel.TabIndex = 5
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SummaryLabel})
        Me.StatusBar.Location = New System.Drawing.Point(0, 439)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(784, 22)
        Me.StatusBar.TabIndex = 6
        '
        'SummaryLabel
        '
        Me.SummaryLabel.Name = "SummaryLabel"
        Me.SummaryLabel.Size = New System.Drawing.Size(0, 17)
        '
        'IdleTimer
        '
        Me.IdleTimer.Enabled = True
        Me.IdleTimer.Interval = 10000
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.TimerLabel)
        Me.Controls.Add(Me.ProjectChart)
        Me.Controls.Add(Me.EntryList)
        Me.Controls.Add(Me.ProjectSelection)
        Me.Controls.Add(Me.ProjectLabel)
        Me.Controls.Add(Me.ToolBar)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Squirrel™ - Non enregistré"
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        CType(Me.ProjectChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents NewProjectButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProjectInfoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewTaskButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StartButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PauseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StopButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PastEntryButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RemoveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewSheetButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveSheetButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenSheetButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportProjectButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportSheetButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ExportExcelItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportChartItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportCsvItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProjectLabel As System.Windows.Forms.Label
    Friend WithEvents ProjectSelection As System.Windows.Forms.ComboBox
    Friend WithEvents EntryList As System.Windows.Forms.ListView
    Friend WithEvents DateColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents UserColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProjectColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents DurationColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents TaskColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProjectChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents TimerLabel As System.Windows.Forms.Label
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents SummaryLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents IdleTimer As System.Windows.Forms.Timer
End Class
