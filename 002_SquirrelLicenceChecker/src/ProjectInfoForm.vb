''' <summary>
''' This class represents the form that lists the projects of the registry and shows the information of the selected project.
''' </summary>
Friend Class ProjectInfoForm
    Private registry As ProjectRegistry

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="registry">The project registry whose projects are listed</param>
    Friend Sub New(ByVal registry As ProjectRegistry)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Font = System.Drawing.SystemFonts.MessageBoxFont

        Me.registry = registry

        For Each entry As KeyValuePair(Of String, Project) In registry.GetProjects()
            ' Only names are listed, so a selection later finds its project by name, not by
            ' registry key.
            ComboBoxProjects.Items.Add(entry.Value.GetName())
        Next

        If ComboBoxProjects.Items.Count > 0 Then
            ' On a DropDownList, setting Text selects the matching item, which raises
            ' SelectedIndexChanged and fills the info box before the dialog appears.
            ComboBoxProjects.Text = ComboBoxProjects.Items(0).ToString()
        Else
            ' Deactivate all components
            ComboBoxProjects.Enabled = False
            Label1.Enabled = False
            Label2.Enabled = False
            Label3.Enabled = False
            TextBoxProjectInfo.Enabled = False
            ' With an empty registry, the title gets a note instead of a selection.
            Me.Text &= My.Resources.UI_NO_PROJECTS
        End If
    End Sub

    ''' <summary>
    ''' When the selected project changes, this event will be fired in order to show the information of the new project
    ''' </summary>
    Private Sub ComboBoxProjects_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxProjects.SelectedIndexChanged
        ' Cleared first because the lines below append with &=.
        TextBoxProjectInfo.Text = String.Empty

        Dim project As Project = registry.FindProject(ComboBoxProjects.Text)

        If Not project Is Nothing Then
            Dim projectIdentifier As String = project.GetName() & My.Resources.UI_NEWLINE
            Dim description As String = project.GetDescription() & My.Resources.UI_NEWLINE
            Dim created As String = project.GetCreatedAt() & My.Resources.UI_NEWLINE
            Dim entry As TimeEntry = project.GetOwner()

            TextBoxProjectInfo.Text &= My.Resources.UI_PROJECT_NAME & projectIdentifier
            TextBoxProjectInfo.Text &= My.Resources.UI_DESCRIPTION & description
            TextBoxProjectInfo.Text &= My.Resources.UI_CREATED & created
            TextBoxProjectInfo.Text &= My.Resources.UI_NEWLINE

            ' The start date and task are shown only when the project has an owner.
            If Not entry Is Nothing Then
                TextBoxProjectInfo.Text &= My.Resources.UI_CURRENT_TASK
                TextBoxProjectInfo.Text &= My.Resources.UI_STARTED & entry.GetStartDate() & My.Resources.UI_NEWLINE
                TextBoxProjectInfo.Text &= My.Resources.UI_TASK_DESCRIPTION & entry.GetTask() & My.Resources.UI_NEWLINE
            End If

        End If
    End Sub
End Class
