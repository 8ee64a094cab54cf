''' <summary>
''' Sorts the rows of a ListView by the text of one column, in the given order.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    Private ReadOnly col As Integer
    Private ReadOnly order As SortOrder

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        col = column
        Me.order = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim result As Integer = String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
        If order = SortOrder.Descending Then result = -result
        Return result
    End Function
End Class
