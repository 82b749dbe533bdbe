Partial Public Class frmOpenMessageSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Dim objEx As New UnhandledExceptionRegister.cls_Exception
    ''' <summary>
    ''' The folder the message was opened from and its id in the messages table.
    ''' </summary>
    Private intOpenFolder As Integer
    Private intOpenMessageID As Integer

    ''' <summary>
    ''' Opens one stored message read-only, as the main window's double click asks for, and shows
    ''' itself: the caller only constructs the form.
    ''' </summary>
    Public Sub New(ByVal intFolder As Integer, ByVal intMsgID As Integer)
        InitializeComponent()
        intOpenFolder = intFolder
        intOpenMessageID = intMsgID
        FillMessage()
        Me.Show()
    End Sub

    Private Sub FillMessage()
        Try
            Dim dt As DataTable = OutlookDB.GetOneMessage(intOpenMessageID)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
            Dim row As DataRow = dt.Rows(0)
            txtFrom.Text = "" & row("msgFrom")
            txtTo.Text = "" & row("msgTo")
            txtSubject.Text = "" & row("msgSubject")
            txtDate.Text = "" & row("msgRecieved")
            rtbMessageBody.Text = "" & row("msgBody")
            Me.Text = txtSubject.Text
            ' The attachments are stored as full paths, each followed by ";"; the list shows the
            ' file names.
            lstViewAttachments.Items.Clear()
            For Each strPath As String In ("" & row("msgAttachment")).Split(";"c)
                If strPath <> "" Then lstViewAttachments.Items.Add(strPath.Substring(strPath.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1))
            Next
            lstViewAttachments.Visible = lstViewAttachments.Items.Count > 0
            lblAttachement.Visible = lstViewAttachments.Visible
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    Private Sub btnReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReply.Click, btnReplyAll.Click
        Try
            ' The compose form reads the answered message through intMessageID.
            intMessageID = intOpenMessageID
            Dim frmNewReply As New frmCreateMessageSimulator_En(eMessageState.Reply)
            frmNewReply.txtTo.Text &= txtFrom.Text
            frmNewReply.txtSubject.Text = "Re: " & txtSubject.Text
            frmNewReply.Show()
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        Try
            intMessageID = intOpenMessageID
            Dim frmNewForward As New frmCreateMessageSimulator_En(eMessageState.Forwared)
            frmNewForward.txtSubject.Text = "Fw: " & txtSubject.Text
            frmNewForward.Show()
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' As in the main window, a message already in Deleted Items (7) is removed for good.
            OutlookDB.DeleteMsg(intOpenMessageID, intOpenFolder = 7)
            frmOutLookMainSimulator_En.FillMessages(intOpenFolder, 0)
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("4:" & ex.Message)
        End Try
    End Sub

    Private Sub btnUnreadRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnreadRead.Click
        Try
            OutlookDB.MarkAsUnread(intOpenMessageID)
            frmOutLookMainSimulator_En.FillMessages(intOpenFolder, 0)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("5:" & ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The File tab stretches the ribbon over the window to show the backstage menu, as the
    ''' compose window does; every other tab gives the ribbon back its 116 pixels.
    ''' </summary>
    Private Sub tabCtrlMainMenu_Selected(sender As Object, e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles tabCtrlMainMenu.Selected
        tabCtrlMainMenu.Height = If(tabCtrlMainMenu.SelectedPage Is tabFile, Me.Height - 40, 116)
    End Sub

End Class
