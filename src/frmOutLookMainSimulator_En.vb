' Declares a window built on the Krypton toolkit's KryptonForm, and this part of the Partial class
' holds only field declarations for context menus, menu items, separators, a layout panel, a
' search text box, a ribbon gallery and navigator pages. Every field is declared WithEvents, so
' any method in the class with a Handles clause naming one of them is bound to whatever object
' that field currently holds. No field is given a value here, so each stays Nothing until it is
' assigned, and code reading them must run after that assignment.
Partial Public Class frmOutLookMainSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Folder menu items. Because they are WithEvents, assigning a new item to a field detaches
    ''' Handles-bound handlers from the old object and attaches them to the new one, so replacing a
    ''' control keeps its handlers working.
    ''' </summary>
    Friend WithEvents cmnuItemNewFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuItemRenameFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuItemDeleteFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuRecoverDeletedItems As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Although its name ends in MenuItem, the type is ToolStripSeparator, so members found only on
    ''' ToolStripMenuItem, such as Checked or DropDownItems, are not available here;
    ''' ToolStripMenuItem12, 5, 6, 7 and 8 are separators in the same way.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuMarkAllAsRead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuItemPropertiesFolder As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The name suggests a menu item, but the field is a ContextMenuStrip, so it is a whole pop-up
    ''' menu whose Items collection can hold entries.
    ''' </summary>
    Friend WithEvents cmnuItemMessageProperties As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuItemOpenMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuItemPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuItemReplyToSender As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuItemReplyToAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuItemForward As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuItemForwardAsAttachment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuItemMarkAsRead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuItemMarkAsUnread As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Moving and copying are declared as separate items, so each has its own field and its own
    ''' Handles-bound handlers.
    ''' </summary>
    Friend WithEvents cmnuItemMoveToFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuItemCopyToFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuItemDeleteMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuItemAddSenderToAddresses As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuItemPropertiesMessage As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Friend access lets code anywhere in the same assembly reach this panel directly, not only
    ''' this form.
    ''' </summary>
    Friend WithEvents tlpNavigator As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' The order of these declarations does not place items in this strip; an item belongs to it
    ''' only once it is added to its Items collection.
    ''' </summary>
    Friend WithEvents cmsHomeTagsFollowUp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A second pop-up menu with the same rule: the items declared after it belong to it only after
    ''' they are added to its Items collection.
    ''' </summary>
    Friend WithEvents cmsHomeTagsCategorize As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuItemCategorize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuItemFollowUp As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These fields are Private, unlike the Friend fields above, so only code inside this class can
    ''' reach these Krypton menu items, the gallery and the pages.
    ''' </summary>
    Private WithEvents KryptonContextMenuItem5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Private WithEvents KryptonContextMenuItem6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Private WithEvents KryptonGallery1 As ComponentFactory.Krypton.Ribbon.KryptonGallery
    Private WithEvents kryptonPageMail As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents kryptonPageCalendar As ComponentFactory.Krypton.Navigator.KryptonPage
    ''' <summary>
    ''' A plain WinForms TextBox rather than a Krypton control, so it takes none of the Krypton
    ''' palette styling that the form's Krypton controls use.
    ''' </summary>
    Friend WithEvents txtSearchPeople As System.Windows.Forms.TextBox
    Friend WithEvents cmMessagePreview As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Another ContextMenuStrip; its entries are ToolStripMenuItem fields that are not tied to it
    ''' by this declaration.
    ''' </summary>
    Friend WithEvents cmStoreEV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem35 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' CallToolStripMenuItem and CallToolStripMenuItem1 are separate fields; the trailing digit
    ''' only keeps the two identifiers distinct, as VB requires.
    ''' </summary>
    Friend WithEvents CallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CallPersonnelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CallToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem37 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TodayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
