Imports System.Collections
Imports System.Windows.Forms
Class ListViewComparer
    Implements IComparer
    Private m_ColumnNumber As Integer
    Private m_SortOrder As SortOrder
    Public Sub New(ByVal column_number As Integer, ByVal sort_order As SortOrder)
        ' Store the column number.
        m_ColumnNumber = column_number

        ' Store the sort order.
        m_SortOrder = sort_order
    End Sub
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        ' Get the ListViewItems.
        Dim item_x As ListViewItem = DirectCast(x, ListViewItem)
        Dim item_y As ListViewItem = DirectCast(y, ListViewItem)

        ' Get the corresponding subitem values.
        Dim string_x As String
        If item_x.SubItems.Count <= m_ColumnNumber Then
            string_x = ""
        Else
            string_x = item_x.SubItems(m_ColumnNumber).Text
        End If

        Dim string_y As String
        If item_y.SubItems.Count <= m_ColumnNumber Then
            string_y = ""
        Else
            string_y = item_y.SubItems(m_ColumnNumber).Text
        End If

        ' Compare them.
        If m_SortOrder = SortOrder.Ascending Then
            Return String.Compare(string_x, string_y)

        Else
            Return String.Compare(string_y, string_x)
        End If
    End Function

    ' This holds the current sorting column.
    Private Shared m_SortingColumn As ColumnHeader

    ' Sort the items by the clicked column.
    Public Shared Sub ColSorter(ByVal new_sorting_column As ColumnHeader, ByVal colNo As Integer, ByVal lstView As ListView, Optional ByVal sort_order As SortOrder = SortOrder.None)
        If m_SortingColumn Is Nothing Then
            ' There's no previous sorting column.
            If sort_order = SortOrder.None Then sort_order = SortOrder.Ascending

        ElseIf new_sorting_column.Equals(m_SortingColumn) Then
            ' The user has selected the previously sorted column.
            ' Reverse the current sort direction.
            ' Remove the previous sort indicator.
            If m_SortingColumn.Text.StartsWith("> ") Then
                sort_order = SortOrder.Descending
                m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
            ElseIf m_SortingColumn.Text.StartsWith("< ") Then
                sort_order = SortOrder.Ascending
                m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
            Else
                m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
            End If
        Else
            ' The user has selected a new column.
            ' Remove the previous sort indicator.
            m_SortingColumn.Text = m_SortingColumn.Text.Replace("> ", "")
            m_SortingColumn.Text = m_SortingColumn.Text.Replace("< ", "")
            ' Sort in ascending order.
            sort_order = SortOrder.Ascending
        End If

        ' Display the new sort order.
        m_SortingColumn = new_sorting_column
        m_SortingColumn.Text = m_SortingColumn.Text.Replace("> ", "")
        m_SortingColumn.Text = m_SortingColumn.Text.Replace("< ", "")
        ' Display a new sort indicator.
        If sort_order = SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
            m_SortingColumn.ImageIndex = 2
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
            m_SortingColumn.ImageIndex = 3
        End If

        ' Create a comparer.
        lstView.ListViewItemSorter = New ListViewComparer(colNo, sort_order)

        ' Sort.
        lstView.Sort()
    End Sub
End Class
