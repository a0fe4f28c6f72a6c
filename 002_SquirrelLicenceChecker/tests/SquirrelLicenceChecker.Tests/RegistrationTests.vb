''' <summary>
''' Checks registration: a refused online registration, the local key check, and the window title
''' that follows the stored registration. The first test starts the licence server with mono from
''' the test output folder. It waits for the server's "listening on" line before opening any window
''' and kills the server in Finally. RegistrationStore keeps its values where the test folder's
''' settings point. The last test therefore writes empty values in Finally, so no registration
''' carries over to later tests.
''' </summary>
Public Class RegistrationTests

    <Fact>
    Public Sub RefusedRegistrationIsShownAndNotKept()
        TestFolder.NewSaveFolder()
        ' Standard output is redirected so the test can read the ready line.
        Dim server As Process = Process.Start(New ProcessStartInfo("mono", "LicenceServer.exe") With {
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False,
            .RedirectStandardOutput = True, .RedirectStandardInput = True})
        Try
            ' Blocks on each line the server prints until the ready line appears, so the register
            ' request has a server to reach.
            Do Until server.StandardOutput.ReadLine().StartsWith("listening on")
            Loop
            Dim early As Boolean = True, shown As String = Nothing, result As DialogResult
            Using form As New MainForm()
                ' The dialog's own result is read inside the handler, after Register is clicked;
                ' the Ignore set afterwards only closes the dialog.
                TestFolder.AnswerNextDialog(DialogResult.Ignore, Sub(f)
                                                                     With CType(f, RegisterForm)
                                                                         .NameTextBox.Text = "ann"
                                                                         .EmailTextBox.Text = "ann@example.org"
                                                                         ' With name and email filled but no code yet,
                                                                         ' Register must still be disabled.
                                                                         early = .RegisterButton.Enabled
                                                                         .CodeTextBox.Text = "123"
                                                                         ' The message box opened by the Register click is
                                                                         ' queued from inside this handler, before that
                                                                         ' click, because the click blocks.
                                                                         TestFolder.AnswerNextDialog(DialogResult.OK, Sub(m) shown = m.Text)
                                                                         .RegisterButton.PerformClick()
                                                                         ' A refused registration leaves Cancel as the
                                                                         ' dialog's result.
                                                                         result = .DialogResult
                                                                     End With
                                                                 End Sub)
                form.RegisterButton.PerformClick()
                Assert.Equal("Squirrel™ - Non enregistré", form.Text)
            End Using
            Assert.False(early)
            Assert.Equal("Erreur d'enregistrement", shown)
            Assert.Equal(DialogResult.Cancel, result)
            ' Nothing was kept, so a new store has no validator.
            Assert.Null(New RegistrationStore().GetValidator())
        Finally
            server.Kill()
            server.WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub LocalKeyMatchesOnlyItsUserAndPassword()
        ' The key is the checksum of user and password.
        Dim key As String = New Checksum("ann", "secret").GetHash()
        Assert.True(New LicenceValidator("ann", "secret", key).MatchesLocalKey())
        Assert.False(New LicenceValidator("bob", "secret", key).MatchesLocalKey())
        ' A password that differs only in case fails, so the match is case-sensitive.
        Assert.False(New LicenceValidator("ann", "Secret", key).MatchesLocalKey())
    End Sub

    <Fact>
    Public Sub StartTitleFollowsTheKeptRegistration()
        TestFolder.NewSaveFolder()
        Dim store As New RegistrationStore()
        Try
            ' The title is chosen when MainForm is constructed, from the key, user and password
            ' stored here.
            store.SetOptionAdjust(New Checksum("ann", "secret").GetHash(), "ann", "secret")
            Using form As New MainForm()
                Assert.Equal("Squirrel™ - Enregistré", form.Text)
            End Using
            ' A key that is not the checksum of the stored user and password gives the
            ' unregistered title.
            store.SetOptionAdjust("123", "ann", "secret")
            Using form As New MainForm()
                Assert.Equal("Squirrel™ - Non enregistré", form.Text)
            End Using
        Finally
            store.SetOptionAdjust("", "", "")
        End Try
    End Sub

End Class
