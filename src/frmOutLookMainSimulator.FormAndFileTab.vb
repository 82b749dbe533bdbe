' Implements the main mail window's start-up, sizing and key handling, and the File tab's
' backstage panels. On load the form selects the mail page, fills the screen above frmExams, loads
' the folders and fills the message list from folder 4. Choosing the File tab stretches the
' navigator and opens the Info panel. The Info, Open and Print buttons each build a new user
' control into tlpMainPage and set the check states so the clicked button stays pressed. Each
' handler here catches its exceptions and passes them to objEx.DoMyExceptionEvent with its own
' numeric prefix.
Imports System.Xml
Imports AgcaFile2
Imports System.Net.Mail
Imports System.IO
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Ionic.Utils.Zip
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Docking
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class frmOutLookMainSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents btnspecNavOption As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents cmsNavigationOption As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmNavOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmFolders As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmShortcut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents KryptonDropButton8 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tabHomeTask As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlbHomeTask As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel34 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnOneNoteTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnMoveTask As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents TableLayoutPanel35 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel36 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnMoreTask As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnMeetingTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnReplayToAllTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnReplayTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnForwardTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel37 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnDeleteTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel39 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnNewTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnNewItemsTask As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents TableLayoutPanel40 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ListViewTasks As System.Windows.Forms.ListView
    Friend WithEvents TableLayoutPanel41 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnNewEmailTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel32 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnDeleteFromList As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnCompleteMarkTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel33 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnFollowToday As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnFollowThisWeek As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnFollowCustom As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnNextWeek As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnFollowTomorrow As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnFollowNoDate As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents مlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imgTasksView As System.Windows.Forms.ImageList
    Private WithEvents btnTaskCategorize As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents TableLayoutPanel44 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel42 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtSearchPeopleTask As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel38 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnHighImportanceTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnLowImportanceTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Private WithEvents btnContactTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tsMailEmptyItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtContactFolderName As System.Windows.Forms.TextBox

    ''' <summary>
    ''' IIf evaluates both values and returns Object, hence the CInt. When the system default
    ''' character size is one byte the first code is used, otherwise the second, so the message
    ''' matches the character width the list view expects.
    ''' </summary>
    Friend Shared ReadOnly LVM_GETITEM As Integer = CInt(IIf(System.Runtime.InteropServices.Marshal.SystemDefaultCharSize = 1, 4101, 4171))
    Friend Shared ReadOnly LVM_SETITEM As Integer = CInt(IIf(System.Runtime.InteropServices.Marshal.SystemDefaultCharSize = 1, 4102, 4172))

    ''' <summary>
    ''' The Message passed here is left at its default value, and keyData is Keys.Alt alone. That
    ''' does not equal Alt+F4, so ProcessCmdKey below skips its own branch and hands the call to the
    ''' base class.
    ''' </summary>
    Private Sub frmOutLookMainSimulator_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim msg As System.Windows.Forms.Message
        Try
            ProcessCmdKey(msg, Keys.Alt)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' strLocalizationPath is computed here, but the rest of this handler does not read it.
    ''' </summary>
    Private Sub frmOutLookMainSimulator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strLocalizationPath As String
        Try
            tabCtrlMainMenu.SelectedIndex = 1
            kryptonNavigatorMain.SelectedPage = kryptonPageMail
            strLocalizationPath = AppDomain.CurrentDomain.BaseDirectory & "Localization\Exam_Localization.xml"
            ' SetSizeOfMe reads the height of frmExams, so the window is placed before folders and
            ' messages are drawn into it.
            SetSizeOfMe()
            Application.EnableVisualStyles()
            Me.LoadFolders(False)
            ' The columns are rebuilt in a fixed order (From, Subject, Priority), so column
            ' indexes used elsewhere depend on this order.
            lstViewMessages.Columns.Clear()
            lstViewMessages.Columns.AddRange(New ColumnHeader() {colFrom, colSubject, colPriority})
            tblTip = OutlookDB.getTip()
            SendMessage(lstViewMessages.Handle, LVM_SETEXTENDEDLISTVIEWSTYLE, 2, 2)
            ' The current folder lives in shared module state. It is set before FillMessages so
            ' that the list on screen and the folder other code reads agree from the start.
            mdlVariables.intMessageFolder = 4
            FillMessages(mdlVariables.intMessageFolder, 0)
            checkToOpen()
            CreateToolsCalendarEmailsButtons()
            SplitContainerTools.Panel2Collapsed = True
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Intercepts Alt+F4 before it can close the window. Returning True consumes the key, and a
    ''' localized notice is shown instead; "###" in key 35's text becomes a carriage return. The
    ''' test is an exact equality, so Alt+Shift+F4 or F4 alone does not match and goes on to the
    ''' base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Try
            If keyData = (Keys.F4 Or Keys.Alt) Then
                EVVENIXMessage.Show(GlobalDeclarations.objGlobalKeys.GetKey(35, EVVENIXLanguage.[Nothing]).Replace("###", vbCr), "Microsoft Outlook 2013", MessageBoxIcon.None, 48, False)
                Return True
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' The File tab acts as a full-window backstage view, so the navigator grows to the form height
    ''' minus 40 pixels. Any other tab shrinks it back to the 116-pixel ribbon strip.
    ''' </summary>
    Private Sub tabCtrlMainMenu_Selected(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles tabCtrlMainMenu.Selected
        Try
            Dim navMenu As KryptonDockableNavigator = CType(sender, KryptonDockableNavigator)
            If navMenu.SelectedPage.Name = "tabFile" Then
                navMenu.Height = Me.Height - 40
                ' Open, Print and Help are unchecked first. When btnInfo_Click runs next, it
                ' either keeps Info checked or checks it, so each time the File tab is opened it
                ' starts on the Info panel.
                btnOpen.Checked = False
                btnPrint.Checked = False
                btnHelp.Checked = False
                btnInfo_Click(sender, e)
            Else
                navMenu.Height = 116
            End If
            navMenu.Refresh()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("4:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The window takes the full screen width and sits at the top-left. Its height leaves room for
    ''' frmExams plus a 30-pixel gap. For example, on a 1080-pixel screen with a 200-pixel frmExams,
    ''' the height becomes 850.
    ''' </summary>
    Private Sub SetSizeOfMe()
        Try
            Me.Location = New Point(0, 0)
            Me.Width = My.Computer.Screen.Bounds.Width
            Me.Height = My.Computer.Screen.Bounds.Height - My.Forms.frmExams.Height - 30
        Catch ex As Exception
            objEx.DoMyExceptionEvent("5:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when exactly one message is selected. The item's Tag holds the message ID used for
    ''' the database lookups below. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub btnSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAs.Click
        Try
            If lstViewMessages.SelectedItems.Count = 1 Then
                Dim intMsgID As Integer = CInt(lstViewMessages.SelectedItems(0).Tag)
                Dim myStream As Stream
                Dim saveFileDialog1 As New SaveFileDialog()
                saveFileDialog1.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
                saveFileDialog1.FilterIndex = 1
                saveFileDialog1.RestoreDirectory = True
                If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                    OutlookDB.PrintMsg(intMsgID)
                    ' OpenFile creates or empties the chosen file, which takes the message's body.
                    myStream = saveFileDialog1.OpenFile()
                    If (myStream IsNot Nothing) Then
                        ' Concatenating with "" turns a DBNull body into an empty string. The text
                        ' is written as UTF-8 through Encoding.GetBytes, so no byte-order mark is
                        ' written. If GetOneMessage returns no rows, Rows(0) throws, and the error
                        ' is reported under prefix 13.
                        Dim bytMessage() As Byte = System.Text.Encoding.UTF8.GetBytes("" & OutlookDB.GetOneMessage(intMsgID).Rows(0)("msgBody"))
                        myStream.Write(bytMessage, 0, bytMessage.Length)
                        myStream.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("13:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking an already-checked Info button clears the other three buttons. An unchecked Info
    ''' button is forced back to checked, so the button the user clicked stays pressed. Open and
    ''' Print follow the same pattern below.
    ''' </summary>
    Private Sub btnInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        Dim ucInfo As UserControlInfo
        Dim ctrl As Control
        Dim i As Integer
        Try
            If btnInfo.Checked Then
                btnOpen.Checked = False
                btnPrint.Checked = False
                btnHelp.Checked = False
            Else
                btnInfo.Checked = True
            End If
            ' A fresh panel is created on every click rather than reused, so it shows current data
            ' each time it appears.
            ucInfo = New UserControlInfo()
            ' The loop starts at index 1, so the first child of tlpMainPage (index 0) is never
            ' removed. Removed controls are disposed so their window handles are released, not
            ' left orphaned.
            If tlpMainPage.Controls.Count > 1 Then
                For i = 1 To tlpMainPage.Controls.Count - 1
                    ctrl = New Control()
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(ucInfo)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("6:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors btnInfo_Click, with UserControlOpen as the content panel and prefix 7 for errors.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim ucOpen As UserControlOpen
        Dim ctrl As Control
        Dim i As Integer
        Try
            If btnOpen.Checked Then
                btnInfo.Checked = False
                btnPrint.Checked = False
                btnHelp.Checked = False
            Else
                btnOpen.Checked = True
            End If
            ' Like the Info panel, the Open panel is rebuilt each time. The existing content after
            ' index 0 is removed and disposed before the new panel is added.
            ucOpen = New UserControlOpen()
            If tlpMainPage.Controls.Count > 1 Then
                For i = 1 To tlpMainPage.Controls.Count - 1
                    ctrl = New Control()
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(ucOpen)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("7:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike Info, Open and Print, Options puts no panel into tlpMainPage. It clears all four
    ''' check states and shows frmOutlookOptions modally, so this handler waits until that dialog
    ''' closes.
    ''' </summary>
    Private Sub btnOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        Try
            btnInfo.Checked = False
            btnOpen.Checked = False
            btnPrint.Checked = False
            btnHelp.Checked = False
            My.Forms.frmOutlookOptions.ShowDialog()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("24:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors btnInfo_Click, with UserControlPrint as the content panel and prefix 8 for errors.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim ucPrint As UserControlPrint
        Dim ctrl As Control
        Dim i As Integer
        Try
            If btnPrint.Checked Then
                btnInfo.Checked = False
                btnOpen.Checked = False
                btnHelp.Checked = False
            Else
                btnPrint.Checked = True
            End If
            ' Like the other panels, the Print panel is created fresh each time. The same index-1
            ' loop keeps the first child of tlpMainPage and disposes the controls it removes.
            ucPrint = New UserControlPrint()
            If tlpMainPage.Controls.Count > 1 Then
                For i = 1 To tlpMainPage.Controls.Count - 1
                    ctrl = New Control()
                    ctrl = tlpMainPage.Controls(i)
                    tlpMainPage.Controls.Remove(ctrl)
                    ctrl.Dispose()
                Next
            End If
            tlpMainPage.Controls.Add(ucPrint)
        Catch ex As Exception
            objEx.DoMyExceptionEvent("8:" & ex.Message)
        End Try
    End Sub
End Class
