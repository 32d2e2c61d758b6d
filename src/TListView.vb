Namespace TSSFL.UIControl

    ''' <summary>
    ''' A ListView that sorts its rows by a column: numbers as numbers, text as text; sorting by
    ''' the same column again reverses the order.
    ''' </summary>
    Public Class TListView
        Inherits ListView

        Private _sortColumn As Integer = -1
        Private _descending As Boolean

        Public Sub SortColumn(ByVal column As Integer)
            _descending = column = _sortColumn AndAlso Not _descending
            _sortColumn = column
            ListViewItemSorter = New RowComparer(column, _descending)
            Sort()
        End Sub

        Private Class RowComparer
            Implements IComparer

            Private ReadOnly _column As Integer
            Private ReadOnly _descending As Boolean

            Public Sub New(ByVal column As Integer, ByVal descending As Boolean)
                _column = column
                _descending = descending
            End Sub

            Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
                Dim a As String = CType(x, ListViewItem).SubItems(_column).Text
                Dim b As String = CType(y, ListViewItem).SubItems(_column).Text
                ' A size ("12 KB") or a page count compares by its leading number.
                Dim r As Integer
                If a Like "#*" AndAlso b Like "#*" Then
                    r = Val(a).CompareTo(Val(b))
                Else
                    r = StrComp(a, b, CompareMethod.Text)
                End If
                Return If(_descending, -r, r)
            End Function
        End Class
    End Class
End Namespace
