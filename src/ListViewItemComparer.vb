Imports System.Windows.Forms
Imports System.Collections

''' <summary>
''' Orders ListViewItems by the text of one subitem, ignoring case.
''' </summary>
Public NotInheritable Class ListViewItemComparer
    Implements IComparer

    ' Specifies the column to be sorted
    Private ColumnToSort As Integer
    ' Specifies the order in which to sort (i.e. 'Ascending').
    Private OrderOfSort As SortOrder
    ' Case insensitive comparer object
    Private ObjectCompare As CaseInsensitiveComparer

    ' Class constructor.  Initializes various elements
    Public Sub New()

        ' Initialize the column to '0'.
        ColumnToSort = 0

        ' Initialize the sort order to 'none'.
        OrderOfSort = SortOrder.None

        ' Initialize the CaseInsensitiveComparer object.
        ObjectCompare = New CaseInsensitiveComparer()

    End Sub

    ' The column the items are ordered by.
    Public Property SortColumn() As Integer
        Get
            Return ColumnToSort
        End Get
        Set(ByVal value As Integer)
            ColumnToSort = value
        End Set
    End Property

    ' Ascending, Descending or None.
    Public Property Order() As SortOrder
        Get
            Return OrderOfSort
        End Get
        Set(ByVal value As SortOrder)
            OrderOfSort = value
        End Set
    End Property

    ' This method is inherited from the IComparer interface. 
    ' It compares the two objects passed using a case 
    ' insensitive comparison.
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

        Dim compareResult As Integer
        Dim listviewX As ListViewItem
        Dim listviewY As ListViewItem

        ' Cast the objects to be compared to ListViewItem objects
        listviewX = CType(x, ListViewItem)
        ' CType throws InvalidCastException if either argument is not a ListViewItem.
        ' SubItems(ColumnToSort) throws if an item has too few subitems.
        listviewY = CType(y, ListViewItem)

        ' Compare the two.
        compareResult = ObjectCompare.Compare(listviewX.SubItems(ColumnToSort).Text, listviewY.SubItems(ColumnToSort).Text)

        ' Return the appropriate return value. 
        If OrderOfSort = SortOrder.Ascending Then
            Return compareResult
        ElseIf OrderOfSort = SortOrder.Descending Then
            ' Negating flips the order, so a positive result for "b" against "a" becomes negative.
            Return (-compareResult)
        Else
            ' SortOrder.None is the default set in New, and it makes every pair compare equal.
            Return 0
        End If

    End Function

End Class
