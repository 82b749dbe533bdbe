' Tests of the Outlook-Express-style dialogs that compute something (jobs H6-H8).
Public Class DialogsTests

    <Fact>
    Public Sub Columns_OkListsTheCheckedColumnsWithPriorityAsBang()
        Using frm As New frmColumns With {.strListColumnus = "Subject;From;"}
            frm.Show()
            frm.chklCols.SetSelected(0, True)
            frm.btnShow.PerformClick()
            frm.btnOk.PerformClick()
            Assert.Equal("!;From;Subject;", frm.strColumns)
        End Using
    End Sub

    <Fact>
    Public Sub Columns_MoveUpKeepsTheCheckAndChangesTheOrder()
        Using frm As New frmColumns With {.strListColumnus = "From;Subject;"}
            frm.Show()
            frm.chklCols.SetSelected(frm.chklCols.Items.IndexOf("Subject"), True)
            frm.btnMoveUp.PerformClick()
            frm.btnOk.PerformClick()
            Assert.Equal("Subject;From;", frm.strColumns)
        End Using
    End Sub

End Class
