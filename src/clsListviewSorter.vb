''' <summary>
''' Orders the list's rows by the text of one column. The Index and Player Id columns hold whole
''' numbers and order by their value; Player Name (column 1) orders as text.
''' </summary>
Public Class clsListviewSorter
    Implements IComparer

    Private m_ColumnNumber As Integer
    Private m_SortOrder As SortOrder

    Public Sub New(ByVal column_number As Integer, ByVal sort_order As SortOrder)
        m_ColumnNumber = column_number
        m_SortOrder = sort_order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim text_x As String = DirectCast(x, ListViewItem).SubItems(m_ColumnNumber).Text
        Dim text_y As String = DirectCast(y, ListViewItem).SubItems(m_ColumnNumber).Text
        Dim result As Integer
        If m_ColumnNumber = 1 Then
            result = String.Compare(text_x, text_y)
        Else
            result = Val(text_x).CompareTo(Val(text_y))
        End If
        If m_SortOrder = SortOrder.Descending Then
            result = -result
        End If
        Return result
    End Function
End Class
