' Compares two list view items by the text of one column, for use as a list view sorter. When both
' sides parse as numbers they are compared as numbers, and when both parse as dates they are
' compared as dates. Otherwise they are compared as strings. Descending order swaps the operands
' instead of negating the result.
Imports System.Collections
Imports System.Windows.Forms

Class LVSort
    Implements IComparer

    Private ColNumber As Integer
    Private SortOrder As SortOrder

    Public Sub New(ByVal column_number As Integer, ByVal sort_order As SortOrder)
        ' Save the column number.
        ColNumber = column_number

        ' Save the sort order.
        SortOrder = sort_order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
    Implements IComparer.Compare
        Dim item_x As ListViewItem = DirectCast(x, ListViewItem)
        Dim item_y As ListViewItem = DirectCast(y, ListViewItem)
        Dim String_x As String
        ' A column index past the item's subitems counts as empty text, so short rows sort as
        ' blanks instead of throwing.
        If item_x.SubItems.Count <= ColNumber Then
            String_x = ""
        Else
            String_x = item_x.SubItems(ColNumber).Text
        End If
        Dim String_y As String
        If item_y.SubItems.Count <= ColNumber Then
            String_y = ""
        Else
            String_y = item_y.SubItems(ColNumber).Text
        End If
        If SortOrder = SortOrder.Ascending Then
            ' Numeric order needs both sides numeric. For example, "10" and "9" compare as 10 > 9,
            ' while string order would put "10" first.
            If IsNumeric(String_x) And IsNumeric(String_y) Then
                Return CDbl(String_x).CompareTo(CDbl(String_y))
            ElseIf IsDate(String_x) And IsDate(String_y) Then
                Return Date.Parse(String_x).CompareTo(Date.Parse(String_y))
            Else
                Return String.Compare(String_x, String_y)
            End If
        Else
            ' Swapping x and y reverses each of the three comparisons.
            If IsNumeric(String_x) And IsNumeric(String_y) Then
                Return CDbl(String_y).CompareTo(CDbl(String_x))
            ElseIf IsDate(String_x) And IsDate(String_y) Then
                Return Date.Parse(String_y).CompareTo(Date.Parse(String_x))
            Else
                Return String.Compare(String_y, String_x)
            End If
        End If
    End Function
End Class
