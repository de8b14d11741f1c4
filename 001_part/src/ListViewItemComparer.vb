''' <summary>
''' Compares two ListView items by the text of one column, in the given sort order. Used by the
''' column header clicks of lvAccount (frmMain) and of the About box's assembly list.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    Private col As Integer
    Private order As SortOrder

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        col = column
        Me.order = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim returnVal As Integer = String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
        If order = SortOrder.Descending Then returnVal = -returnVal
        Return returnVal
    End Function
End Class
