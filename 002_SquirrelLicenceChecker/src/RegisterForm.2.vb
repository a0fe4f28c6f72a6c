Partial Friend NotInheritable Class RegisterForm

    Private mobjFormerForm As MainForm

    Friend Sub New(ByVal sSquirrelSetting As AppSettings2, ByVal sFormerForm As MainForm)
        ' この呼び出しはデザイナーで必要です。
        Me.InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.Font = System.Drawing.SystemFonts.MessageBoxFont
        ' The prefilled name alone cannot enable the button, because code and e-mail are still
        ' empty.
        Me.ButtonRegister.Enabled = False
        Me.TextBoxName.Text = sSquirrelSetting.GetNote()

        Me.mobjFormerForm = sFormerForm
    End Sub

    Private Sub Changed_TextBoxes() '入力がある程度完了している（空でない）事を判断する
        ' All three boxes must be non-empty. Whitespace-only input counts as filled.
        If Me.TextBoxName.Text <> String.Empty And Me.TextBoxCode.Text <> String.Empty And Me.TextBoxEmail.Text <> String.Empty Then
            Me.ButtonRegister.Enabled = True
        Else
            Me.ButtonRegister.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Name and e-mail share this handler, and code has its own, so every edit re-runs the same
    ''' check.
    ''' </summary>
    Private Sub TextBoxName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxName.TextChanged, TextBoxEmail.TextChanged
        Changed_TextBoxes()
    End Sub


    Private Sub TextBoxCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxCode.TextChanged
        Changed_TextBoxes()
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRegister.Click
        Dim objLicenser As LicenceValidator
        Dim objMessageForm As MessageDialog

        Me.Cursor = Cursors.WaitCursor

        Dim objRegistration As New RegistrationStore

        objLicenser = New LicenceValidator(TextBoxName.Text, TextBoxEmail.Text, TextBoxCode.Text)

        If objLicenser.IsLicensed() = True Then
            mobjFormerForm.AppendToTitle("登録済み")
            ' The arguments are in the order code, name, e-mail, unlike the validator's name,
            ' e-mail, code.
            objRegistration.SetOptionAdjust(TextBoxCode.Text, TextBoxName.Text, TextBoxEmail.Text)
            Me.Cursor = Cursors.Default
            Me.DialogResult = DialogResult.OK
        Else
            Me.Cursor = Cursors.Default
            objMessageForm = New MessageDialog("申し訳ございません", "件名とユーザー情報が一致しません", MessageKind.CANCEL)
            objMessageForm.ShowMessage()
            ' Failure also sets a DialogResult, so the user must reopen the dialog to retry.
            Me.DialogResult = DialogResult.Cancel
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Friend Sub AppendToTitle(ByVal sTitle As String)
        ' Each call adds three spaces and the text again, so repeated calls keep growing the
        ' title.
        Me.Text = Me.Text + ("   ") + sTitle
    End Sub

    Private Sub ButtonBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuy.Click
        System.Diagnostics.Process.Start("https://shop.example/l/product")
    End Sub
End Class
