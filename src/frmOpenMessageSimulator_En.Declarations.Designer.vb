<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpenMessageSimulator_En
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
    Friend WithEvents rtbMessageBody As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlGroupMessageDetails As System.Windows.Forms.Panel
    Friend WithEvents grpMessageDetails As System.Windows.Forms.GroupBox
    Friend WithEvents KryManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tabCtrlMainMenu As ComponentFactory.Krypton.Docking.KryptonDockableNavigator
    Friend WithEvents tabFile As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpFileWrap As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpMainPage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tlpFileLeftMenu As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOfficeAccount As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnClose As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnOptions As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnPrint As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnInfo As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnSaveAs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSaveAttachments As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonSeparator1 As ComponentFactory.Krypton.Toolkit.KryptonSeparator
    Friend WithEvents tabMessage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents tlpMessage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpMessageLargeSmall As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnMessageLargeSmall As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpStyle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ListOMViewQuickSteps As System.Windows.Forms.ListView
    Friend WithEvents imgShowListIcons As System.Windows.Forms.ImageList
    Friend WithEvents tlpRespondFamily As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpRespondWrap1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnMore As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnMeeting As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReplyAll As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnReply As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnForward As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpDelete As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpDeleteDetail As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnJunk As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnIgnore As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpTransfer As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnMove As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpTransferDetail As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnProcedure As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnRules As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnOneNote As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tlpTags As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnUnreadRead As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCategorize As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents cmsHomeTagsCategorize As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMessageFollowUp As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents cmsHomeTagsFollowUp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlpEdit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnReviewTranslation As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpEditDetail As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnDetict As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents btnFind As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnFindElement As ComponentFactory.Krypton.Toolkit.KryptonDropButton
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnMessage As System.Windows.Forms.Button
    Friend WithEvents lstViewAttachments As System.Windows.Forms.ListView
    Friend WithEvents lblAttachement As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtCC As System.Windows.Forms.TextBox
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblAttachments As System.Windows.Forms.Label
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents tolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonDropButton1 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents tlpMessageBodyPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonGallery1 As ComponentFactory.Krypton.Ribbon.KryptonGallery
    Friend WithEvents KryptonGalleryRange3 As ComponentFactory.Krypton.Ribbon.KryptonGalleryRange
    Friend WithEvents KryptonContextMenuItems4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItems9 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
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
