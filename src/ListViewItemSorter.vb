' Implements the manual sorting of items by columns.
Public NotInheritable Class ListViewItemSorter
Implements IComparer

   Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
      Me.sortColumn = column
      Me.sortOrder = order
   End Sub
   Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
         Implements IComparer.Compare
      Dim itemX As ListViewItem = CType(x, ListViewItem)
      Dim itemY As ListViewItem = CType(y, ListViewItem)
      Dim result As Integer
      ' Column 0 reads the item's own text; any other column needs a subitem at that index on both
      ' items.
      If sortColumn = 0 Then
         ' Compare value of the first item
         result = itemX.Text.CompareTo(itemY.Text)
      Else
         ' Compare value of subitems
         result = itemX.SubItems(sortColumn).Text.CompareTo(itemY.SubItems(sortColumn).Text)
      End If
      ' Determine whether the sort order is descending.
      If sortOrder = SortOrder.Descending Then
         ' Any other SortOrder, including None, keeps the ascending result.
         result = -result
      End If
      Return result
   End Function

   Private sortColumn As Integer
   Private sortOrder As SortOrder

End Class
