''' <summary>
''' Orders ListViewItems by the text of one subitem column, which is column 0 ascending by default.
''' Compare parses both cells as dates, and if either parse fails it falls back to plain string
''' comparison. Only Descending negates the result, so None sorts ascending.
''' </summary>
Friend NotInheritable Class ListViewItemComparer
    Implements System.Collections.IComparer
    Private o As SortOrder
    Private col As Integer
    Friend Sub New()
        col = 0
        o = SortOrder.Ascending
    End Sub
    Friend Sub New(column As Integer, order As SortOrder)
        o = order
        col = column
    End Sub

    Friend Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        Dim retVal As Integer
        Try
            Dim DateX As Date = Date.Parse(CType(x, ListViewItem).SubItems(col).Text)
            Dim DateY As Date = Date.Parse(CType(y, ListViewItem).SubItems(col).Text)
            retVal = Date.Compare(DateX, DateY)

        Catch
            retVal = String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
        End Try
        If (o = SortOrder.Descending) Then
            retVal *= -1
        End If

        Return retVal
    End Function
End Class
