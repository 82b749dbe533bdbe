' Tests of the Outlook-Express-style dialogs that compute something.
Public Class DialogsTests

    <Fact>
    Public Sub Layout_OkSavesAFlagAndTheNextOpeningReadsItBack()
        strGlobalOutlookDNS = DataLayerTests.NewDatabase("04000102")
        Using frm As New frmlayout
            frm.Show()
            Assert.False(frm.chbViewsBar.Checked)
            frm.chbViewsBar.Checked = True
            frm.btnOk.PerformClick()
        End Using
        Assert.True(CBool(OutlookDB.getLayout().Rows(2)("layout_status")))
        Using frm As New frmlayout
            frm.Show()
            Assert.True(frm.chbViewsBar.Checked)
            Assert.True(frm.chbContacts.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub Layout_CancelSavesNothing()
        strGlobalOutlookDNS = DataLayerTests.NewDatabase("04000102")
        Using frm As New frmlayout
            frm.Show()
            frm.chbContacts.Checked = False
            frm.btncancel.PerformClick()
        End Using
        Assert.True(CBool(OutlookDB.getLayout().Rows(0)("layout_status")))
    End Sub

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

    <Fact>
    Public Sub Password_NewPasswordShowsMessage39AndCloses()
        Using frm As New frmPassword With {.strPasswordCase = "New Password"}
            frm.Show()
            Assert.Equal(objGlobalKeys.GetKey(39).Replace("###", vbCr), MessageShownBy(AddressOf frm.btnOK.PerformClick))
            Assert.False(frm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Password_AWrongOldPasswordShowsMessage40AndStaysOpen()
        For Each strCase As String In {"Change Password", "Remove Password"}
            Using frm As New frmPassword With {.strPasswordCase = strCase}
                frm.Show()
                frm.txtOldPassword.Text = "Invalid Password"
                Assert.Equal(objGlobalKeys.GetKey(40).Replace("###", vbCr), MessageShownBy(AddressOf frm.btnOK.PerformClick))
                Assert.True(frm.Visible)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Password_AnyOtherOldPasswordClosesWithoutAMessage()
        Using frm As New frmPassword With {.strPasswordCase = "Change Password"}
            frm.Show()
            frm.txtOldPassword.Text = "secret"
            Assert.Null(MessageShownBy(AddressOf frm.btnOK.PerformClick))
            Assert.False(frm.Visible)
        End Using
    End Sub

End Class
