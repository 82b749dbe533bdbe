' Part of the main mail window form. It adds control fields for the note and task pages, Win32
' list-view message codes, and handlers for loading the form, blocking Alt+F4 and resizing the tab
' strip. Load selects the start pages, fills folders and messages through shared form state such
' as intMessageFolder and tblTip, and then builds the extra buttons. KeyDown routes through
' ProcessCmdKey, which swallows Alt+F4 and shows a warning instead. Every handler catches its own
' exceptions and reports them through objEx with a numeric prefix, so a logged message shows which
' handler failed.
Imports System.Runtime.InteropServices
Imports System.Data.SqlServerCe


Partial Public Class frmOutLookMainSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses elsewhere in the form can
    ''' bind to their events. Controls the form only touches internally are Private; the rest are
    ''' Friend, so other code in the assembly can reach them.
    ''' </summary>
    Friend WithEvents tlpHomeNote As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnCategNote As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents KryptonButton10 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel21 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lstNoteCurrentView As System.Windows.Forms.ListView
    Friend WithEvents TableLayoutPanel23 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnDeleteNote As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel25 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnNewNote As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnNewItem As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpNoteAction As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnMoveNote As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Private WithEvents btnForwardNote As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel27 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnNoteAddressBook As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents imgNoteCurrentView As System.Windows.Forms.ImageList
    Friend WithEvents cmsNavigationOption As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmNavOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmFolders As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmShortcut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnspecNavOption As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents KryptonDropButton2 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tabHomeTask As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlbHomeTask As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel34 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnFollowThisWeek As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnFollowCustom As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnFollowToday As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnNextWeek As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnFollowTomorrow As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnFollowNoDate As ComponentFactory.Krypton.Toolkit.KryptonButton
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
    Private WithEvents btnNewEmailTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnNewTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnNewItemsTask As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents TableLayoutPanel41 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel38 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnTaskCategorize As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents TableLayoutPanel43 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnLowImportanceTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnHighImportanceTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel40 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ListViewTasks As System.Windows.Forms.ListView
    Friend WithEvents TableLayoutPanel32 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnDeleteFromList As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnCompleteMarkTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel33 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents btnOneNoteTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents btnMoveTask As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents imgTasksView As System.Windows.Forms.ImageList
    Friend WithEvents TableLayoutPanel18 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel42 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtSearchPeopleTask As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Private WithEvents btnAddressBookTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tsMailEmptyItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtContactFolderName As System.Windows.Forms.TextBox

#Region "Define variables"
    ''' <summary>
    ''' SystemDefaultCharSize is 1 on ANSI systems and 2 on Unicode systems, so each constant picks
    ''' the matching ANSI or wide list-view message code. IIf evaluates both branches and returns
    ''' Object, which is then converted to Integer.
    ''' </summary>
    Friend Shared ReadOnly LVM_GETITEM As Integer = IIf(Marshal.SystemDefaultCharSize = 1, &H1005, &H104B)
    Friend Shared ReadOnly LVM_SETITEM As Integer = IIf(Marshal.SystemDefaultCharSize = 1, &H1006, &H104C)


#End Region

#Region "Home Page"
#Region "Note"


    ''' <summary>
    ''' Pressing a key on the form sends Keys.Alt on its own into ProcessCmdKey. That value never
    ''' equals the Alt+F4 combination, so it always falls through to base processing with an empty
    ''' Message.
    ''' </summary>
    Private Sub frmOutLookMainSimulator_En_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ProcessCmdKey(Nothing, Keys.Alt)
        Catch ex As Exception
            ' The "1:" prefix marks this handler in the exception report. The other handlers use
            ' "2:", "3:" and "4:".
            objEx.DoMyExceptionEvent("1:" & ex.Message)
        End Try
    End Sub
#End Region

    Private Sub frmOutLookMainSimulator_En_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Index 1 on the ribbon tab control and the mail page on the navigator are chosen
            ' before any data is loaded. This means the folder and message fills below render into
            ' the visible mail view.
            Me.tabCtrlMainMenu.SelectedIndex = 1
            kryptonNavigatorMain.SelectedPage = kryptonPageMail
            Dim strLocalFilePath As String = AppDomain.CurrentDomain.BaseDirectory & "Localization\" & "Exam_Localization.xml"
            SetSizeOfMe()
            Application.EnableVisualStyles()
            LoadFolders(False)
            ' The column collection is cleared and rebuilt, so the message list always shows
            ' exactly three columns in the order From, Subject, Priority, whatever the designer
            ' set.
            lstViewMessages.Columns.Clear()
            lstViewMessages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFrom, Me.colSubject, Me.colPriority})

            ' The tips table is read once at load and kept in a form field for later use.
            tblTip = OutlookDB.getTip()
            ' LVM_SETEXTENDEDLISTVIEWSTYLE takes a mask in wParam and the style bits in lParam.
            ' Passing 2 for both sets that single extended style bit and leaves every other
            ' extended style unchanged.
            SendMessage(lstViewMessages.Handle, LVM_SETEXTENDEDLISTVIEWSTYLE, 2, 2)
            ' intMessageFolder is shared form state. It must be set before FillMessages so that
            ' later refreshes reload the same folder, here folder 4 from the first row.
            intMessageFolder = 4
            FillMessages(intMessageFolder, 0)
            ' checkToOpen and the button creation run last, after folders and messages are in
            ' place.
            checkToOpen()
            CreateToolsCalendarEmailsButtons()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("2:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returning True marks the key as handled, which is how Alt+F4 is stopped from closing the
    ''' form. Any other key returns the result of base processing. If showing the
    ''' warning throws, bMsg stays False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim bMsg As Boolean
        Try
            ' The comparison is an exact match on the combined flags. Alt+F4 matches, but
            ' Ctrl+Alt+F4 or Shift+Alt+F4 would go to base processing instead.
            If keyData = (Keys.F4 Or Keys.Alt) Then
                ' Text entry 35 stores line breaks as "###". Each occurrence is replaced with a
                ' carriage return before the message box is shown.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(35, EVVENIXLanguage.[Nothing]).Replace("###", ControlChars.Cr), "Microsoft Outlook 2013", MessageBoxIcon.None, MessageBoxIcon.Exclamation, False)
                bMsg = True
                Return bMsg
            Else
                bMsg = MyBase.ProcessCmdKey(msg, keyData)
            End If
        Catch ex As Exception
            objEx.DoMyExceptionEvent("3:" & ex.Message)
        End Try
        Return bMsg
    End Function

    Private Sub tabCtrlMainMenu_Selected(ByVal sender As Object, ByVal e As ComponentFactory.Krypton.Navigator.KryptonPageEventArgs) Handles tabCtrlMainMenu.Selected
        Try
            ' The sender is cast to KryptonDockableNavigator. If the event comes from any other
            ' control type, the cast throws and the catch below reports it with prefix "4:".
            Dim objNavigator As ComponentFactory.Krypton.Docking.KryptonDockableNavigator = CType(sender, ComponentFactory.Krypton.Docking.KryptonDockableNavigator)
            ' The File tab opens as a full-height backstage view. For example, a form 700 pixels
            ' high gives the navigator 660 pixels. Open, Print and Office Account are unchecked,
            ' and the Info page is shown by calling its click handler.
            If objNavigator.SelectedPage.Name = "tabFile" Then
                objNavigator.Height = Me.Height - 40
                btnOpen.Checked = False
                btnPrint.Checked = False
                btnOfficeAccount.Checked = False
                btnInfo_Click(sender, e)
            Else
                ' Every other tab collapses the navigator back to a fixed 116-pixel ribbon height.
                objNavigator.Height = 116
            End If
            ' Refresh forces a repaint so that the height change is drawn right away, rather than
            ' on the next layout pass.
            objNavigator.Refresh()
        Catch ex As Exception
            objEx.DoMyExceptionEvent("4:" & ex.Message)
        End Try
    End Sub

#End Region

End Class
