' Shows read-only details of one project chosen by name from a combo box. The constructor lists
' the name of every project in the repository and selects the first. If there are none, it
' disables the controls and adds a notice to the window title. On each selection change, the
' handler looks the name up through the repository and rebuilds the text box. The text holds the
' name, description and creation value, plus the start and description of the current task when
' there is one.
Imports Interfaces
Friend NotInheritable Class ProjectInfoDialog

    Private projectHandler As ProjectRepository

    Friend Sub New(ByVal projectHand As ProjectRepository)
        InitializeComponent()
        Me.Font = SystemFonts.MessageBoxFont
        projectHandler = projectHand
        For Each kvp In projectHand.GetProjects
            ComboBoxProjects.Items.Add(kvp.Value.Name)
        Next
        If ComboBoxProjects.Items.Count > 0 Then
            ComboBoxProjects.Text = ComboBoxProjects.Items(0).ToString
        Else
            ComboBoxProjects.Enabled = False
            Label1.Enabled = False
            Label2.Enabled = False
            Label3.Enabled = False
            TextBoxProjectInfo.Enabled = False
            Me.Text = Me.Text + " - There are no availabe projects"
        End If
    End Sub

    Private Sub ComboBoxProjects_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxProjects.SelectedIndexChanged
        ' The text is built by appending, so it must be cleared first or the details of an earlier
        ' selection would stay.
        TextBoxProjectInfo.Text = String.Empty
        ' GetProject hands back a clone or Nothing, so this view never alters the stored project,
        ' and an unknown name leaves the box empty.
        Dim CurrentProject As IProject = projectHandler.GetProject(ComboBoxProjects.Text)
        If Not CurrentProject Is Nothing Then
            Dim nameText, descriptionText, createText As String
            nameText = CurrentProject.Name + vbNewLine
            descriptionText = CurrentProject.Description + vbNewLine
            createText = CurrentProject.Created + vbNewLine
            Dim ProjectTask As ITask = CurrentProject.CurrentTask
            TextBoxProjectInfo.Text += "Name: " + nameText
            TextBoxProjectInfo.Text += "Description: " + descriptionText
            TextBoxProjectInfo.Text += "Created: " + createText
            TextBoxProjectInfo.Text += vbNewLine
            ' A project without a current task shows only its own three lines and a blank line.
            If Not ProjectTask Is Nothing Then
                TextBoxProjectInfo.Text += "Current Task: " + vbNewLine
                TextBoxProjectInfo.Text += "    Started: " + ProjectTask.TaskDate + vbNewLine
                TextBoxProjectInfo.Text += "    Description: " + ProjectTask.Description + vbNewLine
            End If
        End If

    End Sub
End Class
