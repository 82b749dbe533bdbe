<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateNewِMeeting_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SplitContainerMessageBody As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlGroupMessageDetails As System.Windows.Forms.Panel
    Friend WithEvents grpMessageDetails As System.Windows.Forms.GroupBox
    Friend WithEvents imageListSmall As System.Windows.Forms.ImageList
    Friend WithEvents KryManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tabCtrlMainMenu As ComponentFactory.Krypton.Docking.KryptonDockableNavigator
    Friend WithEvents tabFile As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpFileWrap As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpMainPage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tabMessage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpAppointment As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpAppoActions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpAppoActionsSub As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnForward As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents cmsMeetingForward As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpAppoShow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSchedulingAssis As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAppo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpMeetingNotes As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnMeetingNotes As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpInviteAttendance As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCheckNames As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddressBook As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancelInvitation As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnResponseOptions As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpAppoOptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpOptionsSub2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnMinutes As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnBusy As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpOptionsSub1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnReminder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnShowAs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRecurrence As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnTimeZones As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRoomFinder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpTags As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpTagsSub As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkbtnHighImportance As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnPrivate As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkbtnLowImportance As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnCategorize As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpAddIns As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnAddIns As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tabInsert As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpInsert As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpInsertEmbded As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnElement As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAttache As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSignature As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnCalendar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnBusinessCard As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTable As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpInsertDiagrams As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnShapes As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnClipArt As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnPicture As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tabFontFormat As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents btnTextFormatShading As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatButtomBorder As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnTextFormatSort As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnTextFormatParagraphMark As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents tabReview As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpReview As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpActionBar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnRedo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpStatusBar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPageNumber As System.Windows.Forms.Label
    Friend WithEvents lblWords As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents tlpMessageGroup As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlMeesageBody As System.Windows.Forms.Panel
    Friend WithEvents pnlHeaderMessage As System.Windows.Forms.Panel
    Friend WithEvents grpFieldsHeaderMessage As System.Windows.Forms.GroupBox
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSendEmail As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnTo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents chbAllDayEvent As System.Windows.Forms.CheckBox
    Friend WithEvents txtEndDate As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnsaEndDate As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents txtStartDate As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnsaStartDate As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents cmbEndTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStartTime As System.Windows.Forms.ComboBox
    Friend WithEvents lblEndTime As System.Windows.Forms.Label
    Friend WithEvents lblStartTime As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents cmsHomeTagsFollowUp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripcmsHomeTagsFollowUp1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripcmsHomeTagsFollowUp7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripcmsHomeTagsFollowUp10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonDropButton1 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpMessageBodyPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonGallery1 As ComponentFactory.Krypton.Ribbon.KryptonGallery
    Friend WithEvents KryptonGalleryRange3 As ComponentFactory.Krypton.Ribbon.KryptonGalleryRange
    Friend WithEvents KryptonContextMenuItems4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItems9 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents ofdFile1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents svdFile1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents KryptonContextMenuImageSelect1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuItems10 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItems11 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuImageSelect2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuMonthCalendar1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuMonthCalendar
    Friend WithEvents KryptonContextMenuImageSelect4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuImageSelect3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuImageSelect6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuItems12 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItems13 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItems14 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuImageSelect7 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuItems15 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuHeading1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
    Friend WithEvents KryptonContextMenuImageSelect8 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuSeparator1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents KryptonContextMenuSeparator3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents KryptonContextMenuSeparator4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents KryptonContextMenuItems18 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuImageSelect5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuItem5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem

End Class
