''' <summary>
''' Orders ListView items by the text of one column, in ascending order, descending order, or not at
''' all.
''' </summary>
Public Class ListViewColumnSorter
    Implements System.Collections.IComparer
    Private ColumnToSort As Integer
    Private OrderOfSort As SortOrder
    Private ObjectCompare As CaseInsensitiveComparer

    ' The class constructor.  Initializes various elements
    Public Sub New()
        'Initialize the column to "0".
        ColumnToSort = 0
        'Initialize the sort order to "none".
        OrderOfSort = SortOrder.None
        'Initialize the CaseInsensitiveComparer object.
        ObjectCompare = New CaseInsensitiveComparer()
    End Sub

    ' This method is inherited from the IComparer interface. It compares the two objects passed using
    ' a case-insensitive comparison.
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

        ' SortColumn must be a valid subitem index for both items, or SubItems throws. Column 0 is
        ' the item's own text. Text is compared as strings without regard to case, so "apple"
        ' equals "Apple" and "10" comes before "9".
        Dim CompareResult As Integer
        Dim ListviewX As ListViewItem
        Dim ListviewY As ListViewItem

        ' Cast the objects to be compared to ListViewItem objects.
        ListviewX = CType(x, ListViewItem)
        ListviewY = CType(y, ListViewItem)

        ' Compare the two items.
        CompareResult = ObjectCompare.Compare(ListviewX.SubItems(ColumnToSort).Text, ListviewY.SubItems(ColumnToSort).Text)

        ' Return the result for ascending order, its negation for descending order, and 0 when unsorted.
        If (OrderOfSort = SortOrder.Ascending) Then
            Return CompareResult
        ElseIf (OrderOfSort = SortOrder.Descending) Then
            Return (-CompareResult)
        Else
            Return 0
        End If

    End Function

    ' A public property used to access the particular column to be sorted. It does nothing but read/write the value.
    Public Property SortColumn() As Integer
        Get
            Return ColumnToSort
        End Get
        Set(ByVal Value As Integer)
            ' Setting either property does not re-sort; the list must be sorted again for the
            ' change to apply.
            ColumnToSort = Value
        End Set
    End Property

    ' A public property used to access the order of sorting. It does nothing but read/write the value.
    Public Property Order() As SortOrder
        Get
            Return OrderOfSort
        End Get
        Set(ByVal Value As SortOrder)
            OrderOfSort = Value
        End Set
    End Property

End Class
