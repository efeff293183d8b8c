' Stand-in for the list control and its sorter from the maker's TSSIFL library, which no
' registry serves: only the members that the program calls.
Namespace TSSIFL.UIControl

    ''' <summary>
    ''' The work and statistics lists: a plain ListView.
    ''' </summary>
    Public Class TListView
        Inherits ListView
    End Class

    ''' <summary>
    ''' Orders items by the text of one column: as numbers where both texts are numbers (such as
    ''' "18,014"), else as text; reversed for SortOrder.Descending.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        Private ReadOnly _column As Integer
        Private ReadOnly _order As SortOrder

        Public Sub New(column As Integer, order As SortOrder)
            _column = column
            _order = order
        End Sub

        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            Dim a As String = CType(x, ListViewItem).SubItems(_column).Text
            Dim b As String = CType(y, ListViewItem).SubItems(_column).Text
            Dim result As Integer

            If IsNumeric(a) And IsNumeric(b) Then
                result = CDbl(a).CompareTo(CDbl(b))
            Else
                result = String.Compare(a, b)
            End If

            If _order = SortOrder.Descending Then result = -result
            Return result
        End Function
    End Class

End Namespace
