''' <summary>
''' Answering No to the question asked on closing must cancel the close, leaving the main window
''' shown and undisposed.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub NoToTheExitQuestionKeepsTheWindowOpen()
        TestFolder.NewSaveFolder()
        Dim form As New MainForm()
        form.Show()
        Dim asked As String = Nothing
        TestFolder.AnswerNextDialog(DialogResult.No, Sub(f) asked = f.Text)
        form.Close()
        Assert.Equal(form.Text, asked)
        Assert.False(form.IsDisposed)
        Assert.True(form.Visible)
        form.Dispose()
    End Sub

End Class
