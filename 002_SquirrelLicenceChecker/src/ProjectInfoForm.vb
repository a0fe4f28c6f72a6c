''' <summary>
''' This class represents the form that lists the projects of the registry and shows the information of the selected project.
''' </summary>
Friend Class ProjectInfoForm
    Private fRM As ProjectRegistry

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="fRM">The project registry whose projects are listed</param>
    Friend Sub New(ByVal fRM As ProjectRegistry)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Font = System.Drawing.SystemFonts.MessageBoxFont

        Me.fRM = fRM

        For Each entry As KeyValuePair(Of String, Project) In fRM.GetProjects()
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
            Me.Text &= My.Resources.UI_NO_PROJECTS_WITHIN_THIS_CALC
        End If
    End Sub

    ''' <summary>
    ''' When the selected project changes, this event will be fired in order to show the information of the new project
    ''' </summary>
    Private Sub ComboBoxProjects_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxProjects.SelectedIndexChanged
        ' Cleared first because the lines below append with &=.
        TextBoxProjectInfo.Text = String.Empty

        Dim toTmp As Project = fRM.FindProject(ComboBoxProjects.Text)

        If Not toTmp Is Nothing Then
            Dim projectIdentifier As String = toTmp.GetName() & My.Resources.FOO_CRLF
            Dim unit As String = toTmp.GetDescription() & My.Resources.FOO_CRLF
            Dim responsible As String = toTmp.GetCreatedAt() & My.Resources.FOO_CRLF
            Dim tcs As TimeEntry = toTmp.GetOwner()

            TextBoxProjectInfo.Text &= My.Resources.UI_PROJECT_NAME & projectIdentifier
            TextBoxProjectInfo.Text &= My.Resources.UI_UO & unit
            TextBoxProjectInfo.Text &= My.Resources.UI_RESPONSIBLE & responsible
            TextBoxProjectInfo.Text &= My.Resources.FOO_CRLF

            ' The start date and task are shown only when the project has an owner.
            If Not tcs Is Nothing Then
                TextBoxProjectInfo.Text &= My.Resources.UI_PROJEKTNUMMER_TCS
                TextBoxProjectInfo.Text &= My.Resources.UI_PROJEKTART & tcs.GetStartDate() & My.Resources.FOO_CRLF
                TextBoxProjectInfo.Text &= My.Resources.UI_PROJEKTBEZEICHNUNG_TCS & tcs.GetTask() & My.Resources.FOO_CRLF
            End If

        End If
    End Sub
End Class
