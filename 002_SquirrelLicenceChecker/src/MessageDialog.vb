''' <summary>
''' The kinds of message MessageDialog shows: an error, or a request that was turned down.
''' </summary>
Friend Enum MessageKind
    TypeError
    CANCEL
End Enum

''' <summary>
''' A message box whose body is wrapped by TextWrapper before it is shown.
''' </summary>
Friend NotInheritable Class MessageDialog
    Private pTitle As String
    Private pMessage As String
    Private pKind As MessageKind

    Friend Sub New(ByVal aTitle As String, ByVal aMessage As String, ByVal aKind As MessageKind)
        pTitle = aTitle
        pMessage = aMessage
        pKind = aKind
    End Sub

    Friend Sub ShowMessage()
        Dim icon As MessageBoxIcon = MessageBoxIcon.Error
        If pKind = MessageKind.CANCEL Then icon = MessageBoxIcon.Warning
        MessageBox.Show(TextWrapper.WrapText(pMessage), pTitle, MessageBoxButtons.OK, icon)
    End Sub

End Class
