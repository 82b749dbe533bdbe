''' <summary>
''' Shows one received or sent message, read-only, with the actions on it: reply, reply all,
''' forward, delete and mark unread.
''' </summary>
Partial Public Class frmOpenMessageSimulator
    Private objEx As New UnhandledExceptionRegister.cls_Exception
    Private intFolder As Integer
    Private intOpenMessageID As Integer

    ''' <summary>
    ''' Opens message intMsgID of folder intFolderID and shows the window.
    ''' </summary>
    Public Sub New(ByVal intFolderID As Integer, ByVal intMsgID As Integer)
        InitializeComponent()
        intFolder = intFolderID
        intOpenMessageID = intMsgID
        FillMessage()
        Me.Show()
    End Sub

    Private Sub FillMessage()
        Dim tblMessage As DataTable = OutlookDB.GetOneMessage(intOpenMessageID)
        If tblMessage Is Nothing OrElse tblMessage.Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = tblMessage.Rows(0)
        txtFrom.Text = CheckNullToStr(row("msgFrom"))
        txtTo.Text = CheckNullToStr(row("msgTo"))
        txtSubject.Text = CheckNullToStr(row("msgSubject"))
        Me.Text = txtSubject.Text
        txtDate.Text = CheckNullToStr(If(intFolder = 6, row("msgSent"), row("msgRecieved")))
        rtbMessageBody.Text = CheckNullToStr(row("msgBody"))
        lstViewAttachments.Items.Clear()
        ' Attachments are stored as full paths, each ended by ";"; the list shows the file names.
        For Each strPath As String In CheckNullToStr(row("msgAttachment")).Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
            lstViewAttachments.Items.Add(IO.Path.GetFileName(strPath))
        Next
    End Sub

    Private Sub btnReply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReply.Click, btnReplyAll.Click
        Try
            intMessageID = intOpenMessageID
            Dim frmReply As New frmCreateMessageSimulator(eMessageState.Reply)
            frmReply.txtTo.Text &= txtFrom.Text
            frmReply.txtSubject.Text = "Re: " & txtSubject.Text
            frmReply.Show()
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    Private Sub btnForward_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnForward.Click
        Try
            intMessageID = intOpenMessageID
            Dim frmForward As New frmCreateMessageSimulator(eMessageState.Forwared)
            frmForward.txtSubject.Text = "Fw: " & txtSubject.Text
            frmForward.Show()
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    ''' <summary>Deleted Items deletes for good; any other folder moves it there.</summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Try
            OutlookDB.DeleteMsg(intOpenMessageID, intFolder = 7)
            frmOutLookMainSimulator.FillMessages(intFolder, 0)
            Me.Close()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try
    End Sub

    Private Sub btnUnreadRead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUnreadRead.Click
        Try
            OutlookDB.MarkAsUnread(intOpenMessageID)
            frmOutLookMainSimulator.FillMessages(intFolder, 0)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("4:" & ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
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
