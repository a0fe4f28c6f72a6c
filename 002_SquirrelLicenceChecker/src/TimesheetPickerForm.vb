Imports System.Windows.Forms.DataVisualization

''' <summary>
''' Lets the user pick a saved timesheet to compare with the current data
''' </summary>
Friend Class TimesheetPickerForm

    Private mStore As ProjectStore
    Private mNames As ProjectNames
    Private mnewTimeSheet As Report
    Private mlstFiles As List(Of Report)
    Private mview As MainForm


    ''' <summary>
    ''' Creates a new form from a main window to pick a timesheet for comparison
    ''' </summary>
    ''' <param name="pnames">The source of the timesheet names</param>
    ''' <param name="pview">The main view</param>
    Friend Sub New(ByVal pnames As ProjectNames, ByVal pview As MainForm)

        ' This call is required by the designer.
        InitializeComponent()
        ' Must follow InitializeComponent, which sets the designer font; this replaces it with the
        ' system message box font.
        Me.Font = System.Drawing.SystemFonts.MessageBoxFont

        ' Add any initialization after the InitializeComponent() call.

        mview = pview
        mStore = pnames.GetSource()
        mlstFiles = New List(Of Report)
        mNames = pnames

        ' Runs last because it reads mNames, mStore and mview.
        CreateUIContent()

    End Sub


    ''' <summary>
    ''' Populates the combo box from all the timesheets you can use to compare from
    ''' </summary>
    Private Sub CreateUIContent()

        mlstFiles.Clear()

        Dim lstnames As List(Of String) = mNames.GetNames()

        Dim timesheetcandidate As Report
        For Each name As String In lstnames
            Me.ComboBoxTimesheets.Items.Add(name)
            ' Every name is opened here once, so mlstFiles holds one report per name in combo box
            ' order.
            timesheetcandidate = Me.mStore.OpenTimeSheetFromFile(name, mview)
            mlstFiles.Add(timesheetcandidate)
        Next

        ' With no names, OK stays disabled as set in the designer, so the dialog can only be
        ' cancelled.
        If Me.ComboBoxTimesheets.Items.Count > 0 Then
            ' On a DropDownList, setting Text selects the matching item, which raises
            ' SelectedIndexChanged and loads the chart.
            Me.ComboBoxTimesheets.Text = Me.ComboBoxTimesheets.Items(0).ToString
            Me.ButtonOK.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Handler executed when the ok button is clicked
    ''' </summary>
    ''' <param name="sender">the ok button calling this event</param>
    ''' <param name="e">the event arguments</param>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Returns the timesheet selected for comparison
    ''' </summary>
    ''' <returns>mnewTimeSheet</returns>
    Friend Function GetSelectedTimesheet() As Report
        ' Nothing until an item has been selected.
        Return mnewTimeSheet
    End Function

    ''' <summary>
    ''' Handler executed when the user selects an item in the combo box
    ''' </summary>
    ''' <param name="sender">the combo box calling this event</param>
    ''' <param name="e">the event arguments</param>
    ''' <remarks>Uses the manager to create a timesheet to compare, build a chart for the timesheet compared, and update the
    ''' total time spent for that timesheet</remarks>
    Private Sub ComboBoxTimesheets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ComboBoxTimesheets.SelectedIndexChanged

        'First, open the selected timesheet
        mnewTimeSheet = Me.mStore.OpenTimeSheetFromFile(ComboBoxTimesheets.Text, mview)

        'Create a chart for it
        Dim context As New ChartContext

        For i As Integer = 0 To mnewTimeSheet.GetEntries().Count - 1
            Dim entry As Project = CType(mnewTimeSheet.GetEntries()(i), Project)
            Dim task As New TimeEntry(entry.GetOwner().GetUser(), entry.GetOwner().GetTask(), entry, entry.GetOwner().GetStartDate(), entry.GetOwner().GetDurationText())
            ' The owner is replaced before Clone so the merged copy is taken after the change.
            entry.SetOwner(task)

            context.Add(CType(entry.Clone(), Project))
        Next
        Dim presenter As New ChartPresenter(context, ChartTimeSpent, ChartKind.Productivity_Hours)

        Me.LabelTotal.Text = "Total:" & presenter.GetTotalHrs()
        ' With no current report, the button keeps its previous state.
        If Not mview.CurrentReport Is Nothing Then
            ' Delete is disabled for the timesheet whose name equals the current report's date.
            If mview.CurrentReport.GetDate() = ComboBoxTimesheets.Text Then
                Me.ButtonDelete.Enabled = False
            Else
                Me.ButtonDelete.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handler executed when a user clicks on the delete button
    ''' </summary>
    ''' <param name="sender">the delete button calling this event</param>
    ''' <param name="e">the event arguments</param>
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        ' The designer gives this button DialogResult Cancel, so the click also closes the dialog
        ' after this handler.
        Dim filetodelete As String = ComboBoxTimesheets.Text
        mStore.DeleteTimeSheetFromFile(filetodelete)
        CreateUIContent()

    End Sub
End Class
