Friend Class TaskEditForm
    Private username As String
    Private description As String
    Private duration As String
    Private mydate As String
    Private projectName As String

    Friend Sub New(ByVal entry As TimeEntry, registry As ProjectRegistry)
        InitializeComponent()
        ' Replaces the designer font with the system message-box font after the controls exist.
        Me.Font = System.Drawing.SystemFonts.MessageBoxFont
        ' Projects are added before Text is set so the client name can select a matching list
        ' entry.
        For Each pair As KeyValuePair(Of String, Project) In registry.GetProjects()
            Me.ComboBoxProjects.Items.Add(pair.Key)
        Next
        Me.ComboBoxProjects.Text = entry.GetClient().GetName()
        Me.TextBoxUsername.Text = entry.GetUser()
        Me.TextBoxDescription.Text = entry.GetTask()
        Me.TaskDuration.Value = Date.Parse(entry.GetDurationText())
        Me.TaskDateControl.Value = Date.Parse(entry.GetStartDate())
    End Sub


    ''' <summary>
    ''' Values are copied only on Submit, so the accessors return Nothing until then, for example
    ''' after Cancel.
    ''' </summary>
    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click

        username = Me.TextBoxUsername.Text         'synchronize the disassociated data back to the tasks
        description = Me.TextBoxDescription.Text
        duration = Me.TaskDuration.Text
        mydate = Me.TaskDateControl.Text
        projectName = Me.ComboBoxProjects.Text

        ' Setting DialogResult closes the modal dialog.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub CheckTextBoxes(sender As Object, e As EventArgs) Handles TextBoxDescription.TextChanged, TextBoxUsername.TextChanged       'if this is activated, that indicates one of the boxes being monitored has changed
        VerifyEntry()                       'so return and verify the input criteria
    End Sub

    Private Sub VerifyEntry()
        'To be valid, both the description and the username must be filled in
        If Not (Me.TextBoxDescription.Text = String.Empty) And Not (Me.TextBoxUsername.Text = String.Empty) Then
            Me.ButtonOK.Enabled = True            'so enable the submission button
        Else
            Me.ButtonOK.Enabled = False            'so don't allow submission
        End If
    End Sub

    Friend Function UsernameValue() As String
        Return username
    End Function

    Friend Function DescriptionValue() As String
        Return description
    End Function

    Friend Function DateValue() As String
        Return mydate
    End Function

    Friend Function DurationValue() As String
        Return duration
    End Function

    Friend Function ProjectValue() As String
        Return projectName
    End Function
End Class
