' Tests of the program's small utilities.
Public Class UtilitiesTests

    Private Shared Function Texts(lst As ListView) As String()
        Dim result As New List(Of String)
        For Each item As ListViewItem In lst.Items
            result.Add(item.Text)
        Next
        Return result.ToArray()
    End Function

    <Fact>
    Public Sub ColSorter_SortsByTheClickedColumnAndReversesOnTheNextClick()
        Dim lst As New ListView With {.View = View.Details}
        lst.CreateControl()
        Dim colName = lst.Columns.Add("Name")
        lst.Columns.Add("Size")
        lst.Items.Add(New ListViewItem({"b", "2"}))
        lst.Items.Add(New ListViewItem({"c", "1"}))
        lst.Items.Add(New ListViewItem({"a", "3"}))
        ListViewComparer.ColSorter(colName, 0, lst)
        Assert.Equal({"a", "b", "c"}, Texts(lst))
        Assert.Equal("> Name", colName.Text)
        ListViewComparer.ColSorter(colName, 0, lst)
        Assert.Equal({"c", "b", "a"}, Texts(lst))
        Assert.Equal("< Name", colName.Text)
    End Sub

End Class
