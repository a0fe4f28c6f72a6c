' Collects a name, email and code. The register button stays enabled only while all three boxes
' hold text. On click, LicenceValidator decides the outcome. Success updates the parent's title,
' stores the values through RegistrationStore and returns OK. Failure shows a message dialog and
' returns Cancel.
Imports Interfaces
Imports Sdk

Partial Friend NotInheritable Class RegisterForm
  Private _parent As ISquirrel
  Friend Sub New(ByVal info As AppSettings2, ByVal parent As ISquirrel)

    ' Cet appel est requis par le concepteur.
    InitializeComponent()

    ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    Me.Font = System.Drawing.SystemFonts.MessageBoxFont
    RegisterButton.Enabled = False
    NameTextBox.Text = info.GetNote()
    _parent = parent
  End Sub

  Private Sub TextChange() Handles NameTextBox.TextChanged, CodeTextBox.TextChanged, EmailTextBox.TextChanged
    ' Non-short-circuit And evaluates all three comparisons every time. Text made only of spaces
    ' still counts as filled.
    If Not NameTextBox.Text = String.Empty And Not CodeTextBox.Text = String.Empty And Not EmailTextBox.Text = String.Empty Then
      RegisterButton.Enabled = True
    Else
      RegisterButton.Enabled = False
    End If
  End Sub

  Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterButton.Click
    Me.Cursor = Cursors.WaitCursor

    Dim _dataBaseManipulator As New RegistrationStore
    Dim _tempMember As New LicenceValidator(NameTextBox.Text, EmailTextBox.Text, CodeTextBox.Text)
    Dim winRegister As MessageDialog

    If _tempMember.IsLicensed Then
      _parent.SetTitleText("Squirrel™ - Enregistré")
      ' The arguments go in code, name, email order, unlike the validator's name, email, code
      ' order.
      _dataBaseManipulator.SetOptionAdjust(CodeTextBox.Text, NameTextBox.Text, EmailTextBox.Text)
      Me.Cursor = Cursors.Default
      ' When the form is shown with ShowDialog, setting DialogResult closes it and hands this
      ' value back to the caller.
      DialogResult = Windows.Forms.DialogResult.OK
    Else
      Me.Cursor = Cursors.Default
      winRegister = New MessageDialog("Erreur d'enregistrement", "SquirrelMessageBox", MessageKind.CANCEL)
      winRegister.ShowMessage()
      DialogResult = Windows.Forms.DialogResult.Cancel
    End If

    Me.Cursor = Cursors.Default
  End Sub

  Friend Sub AppendTitle(ByVal Text As String)
    ' Concatenating "" adds nothing, so the text is appended directly with no separator.
    Me.Text = Me.Text & "" & Text
  End Sub

  Private Sub BuyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyButton.Click
    ' Process.Start hands the web address to the shell, which opens it in the default handler.
    Process.Start("http://www.cymevel.com/achat")
  End Sub

End Class
