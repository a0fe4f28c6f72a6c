''' <summary>
''' Collects a task name, username and description, and enables Add only when all three are
''' non-empty. It creates no object itself: after an OK result the caller reads the values back
''' through the getters. The username box is prefilled from the settings note. On Add, the entered
''' username is written back as the note, so the next dialog opens with it.
''' </summary>
Friend NotInheritable Class AddTaskForm
    Private _settings As AppSettings2
    Friend Sub New(settings As AppSettings2)
        InitializeComponent()

        Font = Drawing.SystemFonts.MessageBoxFont

        _settings = settings
        UsernameBox.Text = _settings.GetNote()

        ' Prefilling the username above can already have run CheckIfAddEnabled through
        ' TextChanged. This line forces Add off again after that.
        AddButton.Enabled = False
    End Sub

    Private Sub TaskNameBox_TextChanged(sender As Object, e As System.EventArgs) Handles TaskNameBox.TextChanged
        CheckIfAddEnabled()
    End Sub

    Private Sub UsernameBox_TextChanged(sender As Object, e As System.EventArgs) Handles UsernameBox.TextChanged
        CheckIfAddEnabled()
    End Sub

    Private Sub DescriptionBox_TextChanged(sender As Object, e As System.EventArgs) Handles DescriptionBox.TextChanged
        CheckIfAddEnabled()
    End Sub

    Private Sub CheckIfAddEnabled()
        ' And evaluates all three comparisons without short-circuiting, which is harmless here
        ' because each one is a plain string test.
        If Not (DescriptionBox.Text = String.Empty) And Not (UsernameBox.Text = String.Empty) And Not (TaskNameBox.Text = String.Empty) Then
            AddButton.Enabled = True
        Else
            AddButton.Enabled = False
        End If
    End Sub

    Friend Function GetTaskName() As String
        Return TaskNameBox.Text
    End Function

    Friend Function GetUsername() As String
        Return UsernameBox.Text
    End Function

    Friend Function GetDescriptionText() As String
        Return DescriptionBox.Text
    End Function

    Friend Function GetCurrentTimestamp() As String
        ' The local clock is read when this is called, not when Add was clicked. The format
        ' matches Project's creation stamps, so for example 3:07 PM on 5 March gives "03/05/yyyy
        ' 15:07".
        Return DateTime.Now.ToString("MM/dd/yyyy HH:mm")
    End Function

    Private Sub AddButton_Click(sender As Object, e As EventArgs) Handles AddButton.Click
        _settings.SetNote(UsernameBox.Text)
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
