Partial Class frmOutLookMainSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainerTools = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerToolsInbox = New System.Windows.Forms.SplitContainer()
        Me.tlpNavigator = New System.Windows.Forms.TableLayoutPanel()
        Me.kryptonNavigatorMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.buttonSpecExpandCollapse = New ComponentFactory.Krypton.Navigator.ButtonSpecNavigator()
        Me.kryptonPageMail = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.txtFolderName = New System.Windows.Forms.TextBox()
        Me.treeViewMailFolders = New System.Windows.Forms.TreeView()
        Me.cmsMailFolders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsMailOpenInNewWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMailNewFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMailRenameFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMailCopyFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMailMoveFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMailDeleteFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMailEmptyItems = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMailRecoverDeletedItems = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMailMoveUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMailMoveDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMailProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.kryptonHeaderFolders = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.treeViewMailFavs = New System.Windows.Forms.TreeView()
        Me.cmnuFolderOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuItemOpenFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuItemNewFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuItemRenameFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemCopyFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemMoveFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemDeleteFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemRecoverDeleted = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuItemMoveUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemMoveDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuItemProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.kryptonHeaderFavorites = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.kryptonPageCalendar = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tlbMyCalendar = New System.Windows.Forms.TableLayoutPanel()
        Me.ckMyCalender = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ckCalendar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonMonthCalendar1 = New ComponentFactory.Krypton.Toolkit.KryptonMonthCalendar()
        Me.kryptonPageContacts = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.txtContactFolderName = New System.Windows.Forms.TextBox()
        Me.trContactsFolders = New System.Windows.Forms.TreeView()
        Me.kryptonPageTasks = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.btnTasks = New System.Windows.Forms.Button()
        Me.tlbTasks = New System.Windows.Forms.TableLayoutPanel()
        Me.txtSearchToDoTasks = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.btnTasksList = New System.Windows.Forms.Button()
        Me.txtNewTask = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtArrangeBy = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.drbMyTasks = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonPageNavigationOptions = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.btnspecNavOption = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.cmsNavigationOption = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmNavOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFolders = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmShortcut = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.KryptonDropButton8 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.SplitContainerToolsInboxMessage = New System.Windows.Forms.SplitContainer()
        Me.tlpMessageMain = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlListViewMessages = New System.Windows.Forms.Panel()
        Me.tlpListViewMessages = New System.Windows.Forms.TableLayoutPanel()
        Me.lstViewMessages = New System.Windows.Forms.ListView()
        Me.colPriority = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colAttachment = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colFlag = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colFrom = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colSubject = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colRecevied = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colAccounts = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colSize = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colSent = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colTo = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colWatchIgnore = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.colMsgId = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.cmnuItemMessageProperties = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuItemOpenMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuItemReplyToSender = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemReplyToAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemForward = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemForwardAsAttachment = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuItemMarkAsRead = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemMarkAsUnread = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemClassification = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsHomeTagsCategorize = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripcmsHomeTagsCategorize1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripcmsHomeTagsCategorize6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsCategorize5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsCategorize2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsCategorize4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsCategorize3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsCategorize7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripcmsHomeTagsCategorize8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsCategorize9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemFollowUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsHomeTagsFollowUp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripcmsHomeTagsFollowUp1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsFollowUp2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsFollowUp3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsFollowUp4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsFollowUp5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsFollowUp6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripcmsHomeTagsFollowUp7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsFollowUp8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsFollowUp9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTagsFollowUp10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuItemMoveToFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemCopyToFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuItemDeleteMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuItemAddSenderToAddresses = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuItemPropertiesMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.imgListMessages = New System.Windows.Forms.ImageList(Me.components)
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.pnlMessageDetails = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnEMReply = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnEMReplyAll = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnEMForward = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblAddressFrom = New System.Windows.Forms.Label()
        Me.lblAddressTo = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblAddressSubject = New System.Windows.Forms.Label()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.rtbMessageBody = New System.Windows.Forms.RichTextBox()
        Me.SplitContainerToolsCalendar = New System.Windows.Forms.SplitContainer()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.tlpToolsCalendar = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStripToolsCalendar = New System.Windows.Forms.ToolStrip()
        Me.ToolStripToolsCalendarAscending = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripToolsCalendarOrderBy = New System.Windows.Forms.ToolStripButton()
        Me.txtToolsCalendar = New System.Windows.Forms.TextBox()
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.imgCurrentView = New System.Windows.Forms.ImageList(Me.components)
        Me.imgHomeListIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.tlpFileLeftMenu = New System.Windows.Forms.TableLayoutPanel()
        Me.btnBack = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnHelp = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnOptions = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnExit = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnInfo = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.btnSaveAs = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOpen = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnSaveAttachments = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnPrint = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.imageListSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.KryManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.tabCtrlMainMenu = New ComponentFactory.Krypton.Docking.KryptonDockableNavigator()
        Me.tabFile = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tlpFileWrap = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpMainPage = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tabHome = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tlpHomePanel = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpTags = New System.Windows.Forms.TableLayoutPanel()
        Me.btnUnreadRead = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnFollowUp = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.btnCategorize = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.tlpTransfer = New System.Windows.Forms.TableLayoutPanel()
        Me.btnOneNote = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnRules = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsHomeTransferRules = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripcmsHomeTransferRules1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripcmsHomeTransferRules2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTransferRules3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMove = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsHomeTransfer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripcmsHomeTransfer1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripcmsHomeTransfer2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTransfer3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeTransfer4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlpRespondFamily = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpRespondWrap1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnMore = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsHomeRespond = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripcmsHomeRespond1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeRespond2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.مكالمةToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مكالمةالكلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMeeting = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnReplyAll = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnReply = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnForward = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpDeleteFamilyGroup = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpDeleteFamily = New System.Windows.Forms.TableLayoutPanel()
        Me.btnJunk = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsHomeCleanJunk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripcmsHomeCleanJunk1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeCleanJunk2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeCleanJunk3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeCleanJunk4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripcmsHomeCleanJunk5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeCleanJunk6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIgnore = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCleanUp = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsHomeClean = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripcmsHomeClean1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeClean2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeClean3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlpNewWrap1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnNewEmail = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnNewItems = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsNewItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewControl1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewControl2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewControl3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewControl4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewControl5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewControl7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewControl8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlpStyle = New System.Windows.Forms.TableLayoutPanel()
        Me.ListViewQuickSteps = New System.Windows.Forms.ListView()
        Me.ImlQuickSteps = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnFilterEmail = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsHomeFindFilterEmail = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripcmsHomeFindFilterEmail1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeFindFilterEmail2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeFindFilterEmail3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeFindFilterEmail4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeFindFilterEmail5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeFindFilterEmail6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeFindFilterEmail7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsHomeFindFilterEmail8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAddressBook = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtSearchPeople = New System.Windows.Forms.TextBox()
        Me.tabHomeContact = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tlpHomeContactPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpContactsNew = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHomeContactNewGroup = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnHomeContactNew = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnHomeContactNewElement = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.tlpContactsDelete = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHomeContactDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpContactsCalling = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHomeContactCallMore = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.btnHomeContactCallMeeting = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpContactsGallary = New System.Windows.Forms.TableLayoutPanel()
        Me.ListCViewCurrentView = New System.Windows.Forms.ListView()
        Me.tlpContactsProcedures = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHomeContactProcedureOneNote = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnHomeContactProcedureMailMerge = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnHomeContactProcedureMove = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.tlpContactsShare = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHomeContactShareOpenContact = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnHomeContactShareContact = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnHomeContactShareRedirectContact = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.tlpContactsMarks = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHomeContactMarksSpecial = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnHomeContactMarksFollow = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.btnHomeContactMarksClasified = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.tlpContactsSearch = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHomeContactFindBookAddress = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.tabHomeAppointment = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tlpHomeAppointmentPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpShare = New System.Windows.Forms.TableLayoutPanel()
        Me.btnShareShareCalendar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnShareEmailCalendar = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSharePublishOnline = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.btnShareCalendarPermissions = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpManageCalendars = New System.Windows.Forms.TableLayoutPanel()
        Me.btnMangeCalendarGroups = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.btnMangeOpenCalendar = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.tlpGoTo = New System.Windows.Forms.TableLayoutPanel()
        Me.btnGoToToday = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnGoToNext7Days = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpAppoNew = New System.Windows.Forms.TableLayoutPanel()
        Me.btnNewMeeting = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnNewAppointment = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonDropButton9 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.tlpArrange = New System.Windows.Forms.TableLayoutPanel()
        Me.btnArrangeWeek = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnArrangeMonth = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnArrangeDay = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnArrangeWorkWeek = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnArrangeScheduleView = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpFind = New System.Windows.Forms.TableLayoutPanel()
        Me.btnFindAddress = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtFindSearch = New System.Windows.Forms.TextBox()
        Me.tabHomeTask = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tlbHomeTask = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel34 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnFollowThisWeek = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnFollowCustom = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnFollowToday = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnNextWeek = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnFollowTomorrow = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnFollowNoDate = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel35 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel36 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnMoreTask = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.btnMeetingTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnReplayToAllTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnReplayTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnForwardTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel37 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDeleteTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel39 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnNewEmailTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnNewTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnNewItemsTask = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.TableLayoutPanel41 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnTaskCategorize = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.TableLayoutPanel38 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnLowImportanceTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnHighImportanceTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel40 = New System.Windows.Forms.TableLayoutPanel()
        Me.ListViewTasks = New System.Windows.Forms.ListView()
        Me.imgTasksView = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel32 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDeleteFromList = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCompleteMarkTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel33 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnOneNoteTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnMoveTask = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.TableLayoutPanel44 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnContactTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.tabHomeNote = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tlpHomeNote = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCategNote = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonButton16 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel28 = New System.Windows.Forms.TableLayoutPanel()
        Me.lstNoteCurrentView = New System.Windows.Forms.ListView()
        Me.imgNoteCurrentView = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel29 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDeleteNote = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel30 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnNewNote = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnNewItem = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.tlpNoteAction = New System.Windows.Forms.TableLayoutPanel()
        Me.btnMoveNote = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.btnForwardNote = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel31 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnNoteAddressBook = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.tabSendReceive = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tlpSendReceivePanel = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpSendReceiveWrap1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnSendReceiveFolders = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpSendReceiveWrap2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnSendReceiveGroup = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsSendReceiveGroup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripcmsSendReceiveGroup1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsSendReceiveGroup2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.صندوقالواردToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripcmsSendReceiveGroup3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsSendReceiveGroup4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripcmsSendReceiveGroup5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnUpdateFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSendAll = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpInstall = New System.Windows.Forms.TableLayoutPanel()
        Me.btnInstallCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnInstallShow = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpServerGroup = New System.Windows.Forms.TableLayoutPanel()
        Me.btnServerInstallHeader = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpServerItems = New System.Windows.Forms.TableLayoutPanel()
        Me.btnSendReceiveServerProcessMarkToDownLoad = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsSendReceiveServerProcessMarkToDownLoad = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSendReceiveServerProcessMarkToDownLoad1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSendReceiveServerProcessMarkToDownLoad2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSendReceiveServerMarkToDownLoad = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsSendReceiveServerMarkToDownLoad = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSendReceiveServerMarkToDownLoad1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSendReceiveServerMarkToDownLoad2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSendReceiveServerUnMarkToDownLoad = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsSendReceiveServerUnMarkToDownLoad = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSendReceiveServerUnMarkToDownLoad1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSendReceiveServerUnMarkToDownLoad2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlpPreferencesGrop = New System.Windows.Forms.TableLayoutPanel()
        Me.btnPreferencesWorkOffline = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnPreferencesDownLoad = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsPreferencesDownLoad = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripPreferencesDownLoad1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripPreferencesDownLoad2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripPreferencesDownLoad3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripPreferencesDownLoad4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabFolder = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tlpFolder = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpFolderNewGroup = New System.Windows.Forms.TableLayoutPanel()
        Me.btnNewFolderSearch = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnNewFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpFolderProcedureGroup = New System.Windows.Forms.TableLayoutPanel()
        Me.btnProcedureRenameFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpFolderProcedureItems = New System.Windows.Forms.TableLayoutPanel()
        Me.btnProcedureDeleteFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnProcedureCopyFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnProcedureMoveFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpFolderClean = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCleanSwitchRules = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCleanMarkRead = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCleanGetRecycle = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCleanDeleteAll = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCleanFolder = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsFolderClean = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripFolderClean1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripFolderClean2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnShowAllAToZ = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpFolderPropreties = New System.Windows.Forms.TableLayoutPanel()
        Me.btnPropertiesFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnPropertiesFolderProperties = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnPropertiesAutoArchive = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FavoratePanel = New System.Windows.Forms.Panel()
        Me.tlpShow = New System.Windows.Forms.TableLayoutPanel()
        Me.btnFavoriteShow = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnShowOnServer = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tabView = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tlpView = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpViewGroup = New System.Windows.Forms.TableLayoutPanel()
        Me.btnResetView = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnViewSettings = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCurrentView = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.tlpViewMessages = New System.Windows.Forms.TableLayoutPanel()
        Me.btnConversationsSettings = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.chkShowConversations = New System.Windows.Forms.CheckBox()
        Me.tlpViewArrangement = New System.Windows.Forms.TableLayoutPanel()
        Me.ListViewArrangments = New System.Windows.Forms.ListView()
        Me.imgArrangement = New System.Windows.Forms.ImageList(Me.components)
        Me.tlpViewArrangementItems = New System.Windows.Forms.TableLayoutPanel()
        Me.btnExpandCollaps = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsViewExpandCollaps = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripViewExpandCollaps1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripViewExpandCollaps2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripViewExpandCollaps3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripViewExpandCollaps4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnReverseSort = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddColumns = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnMessagePreview = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsMessagePreview = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsOneLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsTwoLines = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsThreeLines = New System.Windows.Forms.ToolStripMenuItem()
        Me.مlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlpViewLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.btnFolderPart = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsViewLayoutFolderPane = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripViewLayoutFolderPane1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripViewLayoutFolderPane2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripViewLayoutFolderPane3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripViewLayoutFolderPane4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripViewLayoutFolderPane5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlpViewPersonal = New System.Windows.Forms.TableLayoutPanel()
        Me.btnLayoutToDoBar = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsViewLayoutToDoBar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripViewLayoutToDoBar4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripViewLayoutToDoBar5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripViewLayoutToDoBar6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripViewLayoutToDoBar7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnReadingPart = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.cmsViewLayoutReadingPane = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripLayoutReadingPane1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLayoutReadingPane2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLayoutReadingPane3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLayoutReadingPane4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlpViewWindow = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCloseAllItems = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOpenInNewWindow = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnReminderWindow = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpActionBar = New System.Windows.Forms.TableLayoutPanel()
        Me.btnRedo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tlpStatusBar = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPageNumber = New System.Windows.Forms.Label()
        Me.lblWords = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmsViewPersonalPart = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripViewPersonalPart1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripViewPersonalPart2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripViewPersonalPart3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripViewPersonalPart4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsPreferencesDialUpConnection = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripPreferencesDialUpConnection1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.imgShowListIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.tolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.KryptonButton5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonDropButton2 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonButton7 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonDropButton3 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonButton8 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton9 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton10 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton11 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonDropButton4 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonButton12 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton13 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonDropButton5 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonButton14 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonDropButton6 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonDropButton7 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonButton15 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonDropButton1 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.tlpMessageBodyPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.KryptonGallery1 = New ComponentFactory.Krypton.Ribbon.KryptonGallery()
        Me.KryptonGalleryRange3 = New ComponentFactory.Krypton.Ribbon.KryptonGalleryRange()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHomeContactFind = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHomeContactCallNewEmail = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel26 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel27 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel42 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtSearchPeopleTask = New System.Windows.Forms.TextBox()
        Me.KryptonContextMenuItems4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItems9 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.ofdFile1 = New System.Windows.Forms.OpenFileDialog()
        Me.svdFile1 = New System.Windows.Forms.SaveFileDialog()
        Me.KryptonContextMenuImageSelect1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuItems10 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItems11 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuImageSelect2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuMonthCalendar1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuMonthCalendar()
        Me.KryptonContextMenuImageSelect4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuImageSelect3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuImageSelect6 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuItems12 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItems13 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItems14 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuImageSelect7 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuItems15 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuHeading1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me.KryptonContextMenuImageSelect8 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuSeparator1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.KryptonContextMenuSeparator3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.KryptonContextMenuSeparator4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.KryptonContextMenuItems18 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuImageSelect5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuItem5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem6 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonGalleryRange4 = New ComponentFactory.Krypton.Ribbon.KryptonGalleryRange()
        CType(Me.SplitContainerTools,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SplitContainerTools.Panel1.SuspendLayout
        Me.SplitContainerTools.Panel2.SuspendLayout
        Me.SplitContainerTools.SuspendLayout
        CType(Me.SplitContainerToolsInbox,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SplitContainerToolsInbox.Panel1.SuspendLayout
        Me.SplitContainerToolsInbox.Panel2.SuspendLayout
        Me.SplitContainerToolsInbox.SuspendLayout
        Me.tlpNavigator.SuspendLayout
        CType(Me.kryptonNavigatorMain,System.ComponentModel.ISupportInitialize).BeginInit
        Me.kryptonNavigatorMain.SuspendLayout
        CType(Me.kryptonPageMail,System.ComponentModel.ISupportInitialize).BeginInit
        Me.kryptonPageMail.SuspendLayout
        Me.cmsMailFolders.SuspendLayout
        Me.cmnuFolderOptions.SuspendLayout
        CType(Me.kryptonPageCalendar,System.ComponentModel.ISupportInitialize).BeginInit
        Me.kryptonPageCalendar.SuspendLayout
        Me.tlbMyCalendar.SuspendLayout
        CType(Me.kryptonPageContacts,System.ComponentModel.ISupportInitialize).BeginInit
        Me.kryptonPageContacts.SuspendLayout
        CType(Me.kryptonPageTasks,System.ComponentModel.ISupportInitialize).BeginInit
        Me.kryptonPageTasks.SuspendLayout
        Me.tlbTasks.SuspendLayout
        CType(Me.KryptonPageNavigationOptions,System.ComponentModel.ISupportInitialize).BeginInit
        Me.KryptonPageNavigationOptions.SuspendLayout
        Me.cmsNavigationOption.SuspendLayout
        CType(Me.SplitContainerToolsInboxMessage,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SplitContainerToolsInboxMessage.Panel1.SuspendLayout
        Me.SplitContainerToolsInboxMessage.Panel2.SuspendLayout
        Me.SplitContainerToolsInboxMessage.SuspendLayout
        Me.tlpMessageMain.SuspendLayout
        Me.pnlListViewMessages.SuspendLayout
        Me.tlpListViewMessages.SuspendLayout
        Me.cmnuItemMessageProperties.SuspendLayout
        Me.cmsHomeTagsCategorize.SuspendLayout
        Me.cmsHomeTagsFollowUp.SuspendLayout
        Me.pnlMessageDetails.SuspendLayout
        CType(Me.SplitContainer1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SplitContainer1.Panel1.SuspendLayout
        Me.SplitContainer1.Panel2.SuspendLayout
        Me.SplitContainer1.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.TableLayoutPanel1.SuspendLayout
        Me.TableLayoutPanel18.SuspendLayout
        CType(Me.SplitContainerToolsCalendar,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SplitContainerToolsCalendar.Panel1.SuspendLayout
        Me.SplitContainerToolsCalendar.Panel2.SuspendLayout
        Me.SplitContainerToolsCalendar.SuspendLayout
        Me.tlpToolsCalendar.SuspendLayout
        Me.ToolStripToolsCalendar.SuspendLayout
        Me.tlpFileLeftMenu.SuspendLayout
        Me.tlpMain.SuspendLayout
        CType(Me.tabCtrlMainMenu,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabCtrlMainMenu.SuspendLayout
        CType(Me.tabFile,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabFile.SuspendLayout
        Me.tlpFileWrap.SuspendLayout
        Me.tlpMainPage.SuspendLayout
        Me.TableLayoutPanel6.SuspendLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.tabHome,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabHome.SuspendLayout
        Me.tlpHomePanel.SuspendLayout
        Me.tlpTags.SuspendLayout
        Me.tlpTransfer.SuspendLayout
        Me.cmsHomeTransferRules.SuspendLayout
        Me.cmsHomeTransfer.SuspendLayout
        Me.tlpRespondFamily.SuspendLayout
        Me.tlpRespondWrap1.SuspendLayout
        Me.cmsHomeRespond.SuspendLayout
        Me.tlpDeleteFamilyGroup.SuspendLayout
        Me.tlpDeleteFamily.SuspendLayout
        Me.cmsHomeCleanJunk.SuspendLayout
        Me.cmsHomeClean.SuspendLayout
        Me.tlpNewWrap1.SuspendLayout
        Me.cmsNewItems.SuspendLayout
        Me.tlpStyle.SuspendLayout
        Me.TableLayoutPanel7.SuspendLayout
        Me.cmsHomeFindFilterEmail.SuspendLayout
        CType(Me.tabHomeContact,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabHomeContact.SuspendLayout
        Me.tlpHomeContactPanel.SuspendLayout
        Me.tlpContactsNew.SuspendLayout
        Me.tlpContactsDelete.SuspendLayout
        Me.tlpContactsCalling.SuspendLayout
        Me.tlpContactsGallary.SuspendLayout
        Me.tlpContactsProcedures.SuspendLayout
        Me.tlpContactsShare.SuspendLayout
        Me.tlpContactsMarks.SuspendLayout
        Me.tlpContactsSearch.SuspendLayout
        CType(Me.tabHomeAppointment,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabHomeAppointment.SuspendLayout
        Me.tlpHomeAppointmentPanel.SuspendLayout
        Me.tlpShare.SuspendLayout
        Me.tlpManageCalendars.SuspendLayout
        Me.tlpGoTo.SuspendLayout
        Me.tlpAppoNew.SuspendLayout
        Me.tlpArrange.SuspendLayout
        Me.tlpFind.SuspendLayout
        CType(Me.tabHomeTask,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabHomeTask.SuspendLayout
        Me.tlbHomeTask.SuspendLayout
        Me.TableLayoutPanel34.SuspendLayout
        Me.TableLayoutPanel35.SuspendLayout
        Me.TableLayoutPanel36.SuspendLayout
        Me.TableLayoutPanel37.SuspendLayout
        Me.TableLayoutPanel39.SuspendLayout
        Me.TableLayoutPanel41.SuspendLayout
        Me.TableLayoutPanel38.SuspendLayout
        Me.TableLayoutPanel40.SuspendLayout
        Me.TableLayoutPanel32.SuspendLayout
        Me.TableLayoutPanel33.SuspendLayout
        Me.TableLayoutPanel44.SuspendLayout
        CType(Me.tabHomeNote,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabHomeNote.SuspendLayout
        Me.tlpHomeNote.SuspendLayout
        Me.TableLayoutPanel28.SuspendLayout
        Me.TableLayoutPanel29.SuspendLayout
        Me.TableLayoutPanel30.SuspendLayout
        Me.tlpNoteAction.SuspendLayout
        Me.TableLayoutPanel31.SuspendLayout
        CType(Me.tabSendReceive,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tabSendReceive.SuspendLayout
        Me.tlpSendReceivePanel.SuspendLayout
        Me.tlpSendReceiveWrap1.SuspendLayout
        Me.tlpSendReceiveWrap2.SuspendLayout
        Me.cmsSendReceiveGroup.SuspendLayout
        Me.tlpInstall.SuspendLayout
        Me.tlpServerGroup.SuspendLayout
        Me.tlpServerItems.SuspendLayout
        Me.cmsSendReceiveServerProcessMarkToDownLoad.SuspendLayout
        Me.cmsSendReceiveServerMarkToDownLoad.SuspendLayout
        Me.cmsSendReceiveServerUnMarkToDownLoad.SuspendLayout
        Me.InitializeComponentPart2
        Me.InitializeComponentPart3
        Me.InitializeComponentPart4
        Me.InitializeComponentPart5
        Me.InitializeComponentPart6
        Me.InitializeComponentPart7
        Me.InitializeComponentPart8
        Me.InitializeComponentPart9

End Sub

End Class
