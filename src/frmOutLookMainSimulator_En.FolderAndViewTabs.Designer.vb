Partial Class frmOutLookMainSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutLookMainSimulator_En))
        Me.btnSendReceiveServerMarkToDownLoad.Values.Image = Global.FenlaNia.My.Resources.Resources.MarkDownload13
        Me.btnSendReceiveServerMarkToDownLoad.Values.Text = resources.GetString("btnSendReceiveServerMarkToDownLoad.Values.Text")
        resources.ApplyResources(Me.cmsSendReceiveServerMarkToDownLoad, "cmsSendReceiveServerMarkToDownLoad")
        Me.cmsSendReceiveServerMarkToDownLoad.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSendReceiveServerMarkToDownLoad1, Me.ToolStripSendReceiveServerMarkToDownLoad2})
        Me.cmsSendReceiveServerMarkToDownLoad.Name = "cmsHomeClean"
        Me.ToolStripSendReceiveServerMarkToDownLoad1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSendReceiveServerMarkToDownLoad1.Image = Global.FenlaNia.My.Resources.Resources.MarkDownload13
        resources.ApplyResources(Me.ToolStripSendReceiveServerMarkToDownLoad1, "ToolStripSendReceiveServerMarkToDownLoad1")
        Me.ToolStripSendReceiveServerMarkToDownLoad1.Name = "ToolStripSendReceiveServerMarkToDownLoad1"
        Me.ToolStripSendReceiveServerMarkToDownLoad2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSendReceiveServerMarkToDownLoad2.Image = Global.FenlaNia.My.Resources.Resources.MarkToDownloadMessageCopy13
        resources.ApplyResources(Me.ToolStripSendReceiveServerMarkToDownLoad2, "ToolStripSendReceiveServerMarkToDownLoad2")
        Me.ToolStripSendReceiveServerMarkToDownLoad2.Name = "ToolStripSendReceiveServerMarkToDownLoad2"
        Me.btnSendReceiveServerUnMarkToDownLoad.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnSendReceiveServerUnMarkToDownLoad.ContextMenuStrip = Me.cmsSendReceiveServerUnMarkToDownLoad
        resources.ApplyResources(Me.btnSendReceiveServerUnMarkToDownLoad, "btnSendReceiveServerUnMarkToDownLoad")
        Me.btnSendReceiveServerUnMarkToDownLoad.Name = "btnSendReceiveServerUnMarkToDownLoad"
        Me.btnSendReceiveServerUnMarkToDownLoad.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnSendReceiveServerUnMarkToDownLoad.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendReceiveServerUnMarkToDownLoad.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnSendReceiveServerUnMarkToDownLoad.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.btnSendReceiveServerUnMarkToDownLoad.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnSendReceiveServerUnMarkToDownLoad, resources.GetString("btnSendReceiveServerUnMarkToDownLoad.ToolTip"))
        Me.btnSendReceiveServerUnMarkToDownLoad.Values.Image = Global.FenlaNia.My.Resources.Resources.UnmarkDownload13
        Me.btnSendReceiveServerUnMarkToDownLoad.Values.Text = resources.GetString("btnSendReceiveServerUnMarkToDownLoad.Values.Text")
        resources.ApplyResources(Me.cmsSendReceiveServerUnMarkToDownLoad, "cmsSendReceiveServerUnMarkToDownLoad")
        Me.cmsSendReceiveServerUnMarkToDownLoad.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSendReceiveServerUnMarkToDownLoad1, Me.ToolStripSendReceiveServerUnMarkToDownLoad2})
        Me.cmsSendReceiveServerUnMarkToDownLoad.Name = "cmsHomeClean"
        Me.ToolStripSendReceiveServerUnMarkToDownLoad1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSendReceiveServerUnMarkToDownLoad1.Image = Global.FenlaNia.My.Resources.Resources.UnmarkDownload13
        resources.ApplyResources(Me.ToolStripSendReceiveServerUnMarkToDownLoad1, "ToolStripSendReceiveServerUnMarkToDownLoad1")
        Me.ToolStripSendReceiveServerUnMarkToDownLoad1.Name = "ToolStripSendReceiveServerUnMarkToDownLoad1"
        Me.ToolStripSendReceiveServerUnMarkToDownLoad2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSendReceiveServerUnMarkToDownLoad2.Image = Global.FenlaNia.My.Resources.Resources.UnMarkAllToDownload13
        resources.ApplyResources(Me.ToolStripSendReceiveServerUnMarkToDownLoad2, "ToolStripSendReceiveServerUnMarkToDownLoad2")
        Me.ToolStripSendReceiveServerUnMarkToDownLoad2.Name = "ToolStripSendReceiveServerUnMarkToDownLoad2"
        resources.ApplyResources(Me.tlpPreferencesGrop, "tlpPreferencesGrop")
        Me.tlpPreferencesGrop.Controls.Add(Me.btnPreferencesWorkOffline, 0, 0)
        Me.tlpPreferencesGrop.Controls.Add(Me.btnPreferencesDownLoad, 0, 0)
        Me.tlpPreferencesGrop.Name = "tlpPreferencesGrop"
        Me.btnPreferencesWorkOffline.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnPreferencesWorkOffline, "btnPreferencesWorkOffline")
        Me.btnPreferencesWorkOffline.Name = "btnPreferencesWorkOffline"
        Me.btnPreferencesWorkOffline.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnPreferencesWorkOffline.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreferencesWorkOffline.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.btnPreferencesWorkOffline.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnPreferencesWorkOffline, resources.GetString("btnPreferencesWorkOffline.ToolTip"))
        Me.btnPreferencesWorkOffline.Values.Image = Global.FenlaNia.My.Resources.Resources.WorkOffLine13
        Me.btnPreferencesWorkOffline.Values.Text = resources.GetString("btnPreferencesWorkOffline.Values.Text")
        Me.btnPreferencesDownLoad.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnPreferencesDownLoad.ContextMenuStrip = Me.cmsPreferencesDownLoad
        resources.ApplyResources(Me.btnPreferencesDownLoad, "btnPreferencesDownLoad")
        Me.btnPreferencesDownLoad.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.btnPreferencesDownLoad.Name = "btnPreferencesDownLoad"
        Me.btnPreferencesDownLoad.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnPreferencesDownLoad.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreferencesDownLoad.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0, 0, 0, -8)
        Me.btnPreferencesDownLoad.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreferencesDownLoad.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnPreferencesDownLoad, resources.GetString("btnPreferencesDownLoad.ToolTip"))
        Me.btnPreferencesDownLoad.Values.Image = Global.FenlaNia.My.Resources.Resources.DownloadPrefrences13
        Me.btnPreferencesDownLoad.Values.Text = resources.GetString("btnPreferencesDownLoad.Values.Text")
        resources.ApplyResources(Me.cmsPreferencesDownLoad, "cmsPreferencesDownLoad")
        Me.cmsPreferencesDownLoad.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPreferencesDownLoad1, Me.ToolStripPreferencesDownLoad2, Me.ToolStripPreferencesDownLoad3, Me.ToolStripSeparator12, Me.ToolStripPreferencesDownLoad4})
        Me.cmsPreferencesDownLoad.Name = "cmsHomeClean"
        Me.ToolStripPreferencesDownLoad1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripPreferencesDownLoad1.Checked = True
        Me.ToolStripPreferencesDownLoad1.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.ToolStripPreferencesDownLoad1, "ToolStripPreferencesDownLoad1")
        Me.ToolStripPreferencesDownLoad1.Name = "ToolStripPreferencesDownLoad1"
        Me.ToolStripPreferencesDownLoad2.Name = "ToolStripPreferencesDownLoad2"
        resources.ApplyResources(Me.ToolStripPreferencesDownLoad2, "ToolStripPreferencesDownLoad2")
        Me.ToolStripPreferencesDownLoad3.Name = "ToolStripPreferencesDownLoad3"
        resources.ApplyResources(Me.ToolStripPreferencesDownLoad3, "ToolStripPreferencesDownLoad3")
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        Me.ToolStripPreferencesDownLoad4.Checked = True
        Me.ToolStripPreferencesDownLoad4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripPreferencesDownLoad4.Name = "ToolStripPreferencesDownLoad4"
        resources.ApplyResources(Me.ToolStripPreferencesDownLoad4, "ToolStripPreferencesDownLoad4")
        Me.tabFolder.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.tabFolder.Controls.Add(Me.tlpFolder)
        Me.tabFolder.Flags = 65534
        Me.tabFolder.LastVisibleSet = True
        resources.ApplyResources(Me.tabFolder, "tabFolder")
        Me.tabFolder.Name = "tabFolder"
        Me.tabFolder.UniqueName = "8AF1823E90B84E720A9BD99D76187F56"
        Me.tlpFolder.BackColor = System.Drawing.Color.White
        Me.tlpFolder.BackgroundImage = Global.FenlaNia.My.Resources.Resources.Outlook_View_Folder_bg_Empty
        resources.ApplyResources(Me.tlpFolder, "tlpFolder")
        Me.tlpFolder.Controls.Add(Me.tlpFolderNewGroup, 0, 0)
        Me.tlpFolder.Controls.Add(Me.tlpFolderProcedureGroup, 1, 0)
        Me.tlpFolder.Controls.Add(Me.tlpFolderClean, 2, 0)
        Me.tlpFolder.Controls.Add(Me.FavoratePanel, 3, 0)
        Me.tlpFolder.Controls.Add(Me.tlpFolderPropreties, 4, 0)
        Me.tlpFolder.Name = "tlpFolder"
        '
        'tlpFolderNewGroup
        '
        resources.ApplyResources(Me.tlpFolderNewGroup, "tlpFolderNewGroup")
        Me.tlpFolderNewGroup.Controls.Add(Me.btnNewFolderSearch, 0, 0)
        Me.tlpFolderNewGroup.Controls.Add(Me.btnNewFolder, 0, 0)
        Me.tlpFolderNewGroup.Name = "tlpFolderNewGroup"
        Me.btnNewFolderSearch.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnNewFolderSearch, "btnNewFolderSearch")
        Me.btnNewFolderSearch.Name = "btnNewFolderSearch"
        Me.btnNewFolderSearch.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnNewFolderSearch.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewFolderSearch.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnNewFolderSearch.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnNewFolderSearch, resources.GetString("btnNewFolderSearch.ToolTip"))
        Me.btnNewFolderSearch.Values.Image = Global.FenlaNia.My.Resources.Resources.NewSearchFolder
        Me.btnNewFolderSearch.Values.Text = resources.GetString("btnNewFolderSearch.Values.Text")
        Me.btnNewFolder.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnNewFolder, "btnNewFolder")
        Me.btnNewFolder.Name = "btnNewFolder"
        Me.btnNewFolder.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnNewFolder.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewFolder.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnNewFolder.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnNewFolder, resources.GetString("btnNewFolder.ToolTip"))
        Me.btnNewFolder.Values.Image = Global.FenlaNia.My.Resources.Resources.NewFolder_F13
        Me.btnNewFolder.Values.Text = resources.GetString("btnNewFolder.Values.Text")
        '
        'tlpFolderProcedureGroup
        '
        resources.ApplyResources(Me.tlpFolderProcedureGroup, "tlpFolderProcedureGroup")
        Me.tlpFolderProcedureGroup.Controls.Add(Me.btnProcedureRenameFolder, 0, 0)
        Me.tlpFolderProcedureGroup.Controls.Add(Me.tlpFolderProcedureItems, 1, 0)
        Me.tlpFolderProcedureGroup.Name = "tlpFolderProcedureGroup"
        Me.btnProcedureRenameFolder.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnProcedureRenameFolder, "btnProcedureRenameFolder")
        Me.btnProcedureRenameFolder.Name = "btnProcedureRenameFolder"
        Me.btnProcedureRenameFolder.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnProcedureRenameFolder.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcedureRenameFolder.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnProcedureRenameFolder.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnProcedureRenameFolder.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnProcedureRenameFolder.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnProcedureRenameFolder.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnProcedureRenameFolder.StateNormal.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnProcedureRenameFolder.StateNormal.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnProcedureRenameFolder.StateNormal.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnProcedureRenameFolder.StateNormal.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnProcedureRenameFolder, resources.GetString("btnProcedureRenameFolder.ToolTip"))
        Me.btnProcedureRenameFolder.Values.Image = Global.FenlaNia.My.Resources.Resources.RenameFolder13
        Me.btnProcedureRenameFolder.Values.Text = resources.GetString("btnProcedureRenameFolder.Values.Text")
        '
        'tlpFolderProcedureItems
        '
        resources.ApplyResources(Me.tlpFolderProcedureItems, "tlpFolderProcedureItems")
        Me.tlpFolderProcedureItems.Controls.Add(Me.btnProcedureDeleteFolder, 0, 2)
        Me.tlpFolderProcedureItems.Controls.Add(Me.btnProcedureCopyFolder, 0, 0)
        Me.tlpFolderProcedureItems.Controls.Add(Me.btnProcedureMoveFolder, 0, 1)
        Me.tlpFolderProcedureItems.Name = "tlpFolderProcedureItems"
        Me.btnProcedureDeleteFolder.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnProcedureDeleteFolder, "btnProcedureDeleteFolder")
        Me.btnProcedureDeleteFolder.Name = "btnProcedureDeleteFolder"
        Me.btnProcedureDeleteFolder.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnProcedureDeleteFolder.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcedureDeleteFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnProcedureDeleteFolder.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcedureDeleteFolder.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnProcedureDeleteFolder, resources.GetString("btnProcedureDeleteFolder.ToolTip"))
        Me.btnProcedureDeleteFolder.Values.Image = Global.FenlaNia.My.Resources.Resources.DeleteFolder13
        Me.btnProcedureDeleteFolder.Values.Text = resources.GetString("btnProcedureDeleteFolder.Values.Text")
        Me.btnProcedureCopyFolder.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnProcedureCopyFolder, "btnProcedureCopyFolder")
        Me.btnProcedureCopyFolder.Name = "btnProcedureCopyFolder"
        Me.btnProcedureCopyFolder.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnProcedureCopyFolder.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcedureCopyFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnProcedureCopyFolder.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcedureCopyFolder.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnProcedureCopyFolder, resources.GetString("btnProcedureCopyFolder.ToolTip"))
        Me.btnProcedureCopyFolder.Values.Image = Global.FenlaNia.My.Resources.Resources.CopyFolder
        Me.btnProcedureCopyFolder.Values.Text = resources.GetString("btnProcedureCopyFolder.Values.Text")
        Me.btnProcedureMoveFolder.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnProcedureMoveFolder, "btnProcedureMoveFolder")
        Me.btnProcedureMoveFolder.Name = "btnProcedureMoveFolder"
        Me.btnProcedureMoveFolder.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnProcedureMoveFolder.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcedureMoveFolder.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcedureMoveFolder.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnProcedureMoveFolder, resources.GetString("btnProcedureMoveFolder.ToolTip"))
        Me.btnProcedureMoveFolder.Values.Image = Global.FenlaNia.My.Resources.Resources.MoveFolder13
        Me.btnProcedureMoveFolder.Values.Text = resources.GetString("btnProcedureMoveFolder.Values.Text")
        '
        'tlpFolderClean
        '
        Me.tlpFolderClean.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tlpFolderClean, "tlpFolderClean")
        Me.tlpFolderClean.Controls.Add(Me.btnCleanSwitchRules, 0, 0)
        Me.tlpFolderClean.Controls.Add(Me.btnCleanMarkRead, 0, 0)
        Me.tlpFolderClean.Controls.Add(Me.btnShowAllFolders, 2, 0)
        Me.tlpFolderClean.Controls.Add(Me.tlpDeletedALl, 3, 0)
        Me.tlpFolderClean.Name = "tlpFolderClean"
        Me.btnCleanSwitchRules.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnCleanSwitchRules, "btnCleanSwitchRules")
        Me.btnCleanSwitchRules.Name = "btnCleanSwitchRules"
        Me.btnCleanSwitchRules.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCleanSwitchRules.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCleanSwitchRules.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnCleanSwitchRules.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnCleanSwitchRules.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnCleanSwitchRules, resources.GetString("btnCleanSwitchRules.ToolTip"))
        Me.btnCleanSwitchRules.Values.Image = Global.FenlaNia.My.Resources.Resources.RunRules13
        Me.btnCleanSwitchRules.Values.Text = resources.GetString("btnCleanSwitchRules.Values.Text")
        Me.btnCleanMarkRead.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnCleanMarkRead, "btnCleanMarkRead")
        Me.btnCleanMarkRead.Name = "btnCleanMarkRead"
        Me.btnCleanMarkRead.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCleanMarkRead.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCleanMarkRead.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnCleanMarkRead.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnCleanMarkRead.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnCleanMarkRead, resources.GetString("btnCleanMarkRead.ToolTip"))
        Me.btnCleanMarkRead.Values.Image = Global.FenlaNia.My.Resources.Resources.MarkAllR13
        Me.btnCleanMarkRead.Values.Text = resources.GetString("btnCleanMarkRead.Values.Text")
        Me.btnShowAllFolders.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnShowAllFolders, "btnShowAllFolders")
        Me.btnShowAllFolders.Name = "btnShowAllFolders"
        Me.btnShowAllFolders.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnShowAllFolders.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowAllFolders.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnShowAllFolders, resources.GetString("btnShowAllFolders.ToolTip"))
        Me.btnShowAllFolders.Values.Image = Global.FenlaNia.My.Resources.Resources.ShowAllAZ13
        Me.btnShowAllFolders.Values.Text = resources.GetString("btnShowAllFolders.Values.Text")
        '
        'tlpDeletedALl
        '
        resources.ApplyResources(Me.tlpDeletedALl, "tlpDeletedALl")
        Me.tlpDeletedALl.Controls.Add(Me.btnCleanGetRecycle, 0, 2)
        Me.tlpDeletedALl.Controls.Add(Me.btnCleanFolder, 0, 0)
        Me.tlpDeletedALl.Controls.Add(Me.btnCleanDeleteAll, 0, 1)
        Me.tlpDeletedALl.Name = "tlpDeletedALl"
        Me.btnCleanGetRecycle.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnCleanGetRecycle, "btnCleanGetRecycle")
        Me.btnCleanGetRecycle.Name = "btnCleanGetRecycle"
        Me.btnCleanGetRecycle.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCleanGetRecycle.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCleanGetRecycle.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, -1, -4)
        Me.btnCleanGetRecycle.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnCleanGetRecycle.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnCleanGetRecycle, resources.GetString("btnCleanGetRecycle.ToolTip"))
        Me.btnCleanGetRecycle.Values.Image = Global.FenlaNia.My.Resources.Resources.RecoverDItms13
        Me.btnCleanGetRecycle.Values.Text = resources.GetString("btnCleanGetRecycle.Values.Text")
        Me.btnCleanFolder.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnCleanFolder.ContextMenuStrip = Me.cmsFolderClean
        resources.ApplyResources(Me.btnCleanFolder, "btnCleanFolder")
        Me.btnCleanFolder.Name = "btnCleanFolder"
        Me.btnCleanFolder.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCleanFolder.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCleanFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnCleanFolder.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCleanFolder.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnCleanFolder, resources.GetString("btnCleanFolder.ToolTip"))
        Me.btnCleanFolder.Values.Image = Global.FenlaNia.My.Resources.Resources.CleanUpFld13
        Me.btnCleanFolder.Values.Text = resources.GetString("btnCleanFolder.Values.Text")
        resources.ApplyResources(Me.cmsFolderClean, "cmsFolderClean")
        Me.cmsFolderClean.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripFolderClean1, Me.ToolStripFolderClean2})
        Me.cmsFolderClean.Name = "cmsHomeClean"
        Me.ToolStripFolderClean1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.ToolStripFolderClean1, "ToolStripFolderClean1")
        Me.ToolStripFolderClean1.Name = "ToolStripFolderClean1"
        Me.ToolStripFolderClean2.Name = "ToolStripFolderClean2"
        resources.ApplyResources(Me.ToolStripFolderClean2, "ToolStripFolderClean2")
        Me.btnCleanDeleteAll.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnCleanDeleteAll, "btnCleanDeleteAll")
        Me.btnCleanDeleteAll.Name = "btnCleanDeleteAll"
        Me.btnCleanDeleteAll.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCleanDeleteAll.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCleanDeleteAll.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, -1, 1)
        Me.btnCleanDeleteAll.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnCleanDeleteAll.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnCleanDeleteAll, resources.GetString("btnCleanDeleteAll.ToolTip"))
        Me.btnCleanDeleteAll.Values.Image = Global.FenlaNia.My.Resources.Resources.DeleteAll13
        Me.btnCleanDeleteAll.Values.Text = resources.GetString("btnCleanDeleteAll.Values.Text")
        '
        'FavoratePanel
        '
        Me.FavoratePanel.Controls.Add(Me.btnFavoriteShow)
        resources.ApplyResources(Me.FavoratePanel, "FavoratePanel")
        Me.FavoratePanel.Name = "FavoratePanel"
        Me.btnFavoriteShow.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnFavoriteShow, "btnFavoriteShow")
        Me.btnFavoriteShow.Name = "btnFavoriteShow"
        Me.btnFavoriteShow.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnFavoriteShow.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFavoriteShow.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnFavoriteShow.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnFavoriteShow, resources.GetString("btnFavoriteShow.ToolTip"))
        Me.btnFavoriteShow.Values.Image = Global.FenlaNia.My.Resources.Resources.ShowInFav13
        Me.btnFavoriteShow.Values.Text = resources.GetString("btnFavoriteShow.Values.Text")
        '
        'tlpFolderPropreties
        '
        Me.tlpFolderPropreties.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.tlpFolderPropreties, "tlpFolderPropreties")
        Me.tlpFolderPropreties.Controls.Add(Me.btnPropertiesFolder, 3, 0)
        Me.tlpFolderPropreties.Controls.Add(Me.btnPropertiesAutoArchive, 1, 0)
        Me.tlpFolderPropreties.Controls.Add(Me.btnPropertiesFolderProperties, 2, 0)
        Me.tlpFolderPropreties.Controls.Add(Me.btnViewOnServer, 0, 0)
        Me.tlpFolderPropreties.Name = "tlpFolderPropreties"
        Me.btnPropertiesFolder.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnPropertiesFolder, "btnPropertiesFolder")
        Me.btnPropertiesFolder.Name = "btnPropertiesFolder"
        Me.btnPropertiesFolder.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnPropertiesFolder.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPropertiesFolder.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnPropertiesFolder.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnPropertiesFolder, resources.GetString("btnPropertiesFolder.ToolTip"))
        Me.btnPropertiesFolder.Values.Image = Global.FenlaNia.My.Resources.Resources.FolderProp13
        Me.btnPropertiesFolder.Values.Text = resources.GetString("btnPropertiesFolder.Values.Text")
        Me.btnPropertiesAutoArchive.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnPropertiesAutoArchive, "btnPropertiesAutoArchive")
        Me.btnPropertiesAutoArchive.Name = "btnPropertiesAutoArchive"
        Me.btnPropertiesAutoArchive.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnPropertiesAutoArchive.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPropertiesAutoArchive.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnPropertiesAutoArchive.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnPropertiesAutoArchive, resources.GetString("btnPropertiesAutoArchive.ToolTip"))
        Me.btnPropertiesAutoArchive.Values.Image = Global.FenlaNia.My.Resources.Resources.AutoArchSett13
        Me.btnPropertiesAutoArchive.Values.Text = resources.GetString("btnPropertiesAutoArchive.Values.Text")
        Me.btnPropertiesFolderProperties.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnPropertiesFolderProperties, "btnPropertiesFolderProperties")
        Me.btnPropertiesFolderProperties.Name = "btnPropertiesFolderProperties"
        Me.btnPropertiesFolderProperties.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnPropertiesFolderProperties.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPropertiesFolderProperties.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnPropertiesFolderProperties.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnPropertiesFolderProperties, resources.GetString("btnPropertiesFolderProperties.ToolTip"))
        Me.btnPropertiesFolderProperties.Values.Image = Global.FenlaNia.My.Resources.Resources.FolderPerm13
        Me.btnPropertiesFolderProperties.Values.Text = resources.GetString("btnPropertiesFolderProperties.Values.Text")
        Me.btnViewOnServer.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnViewOnServer, "btnViewOnServer")
        Me.btnViewOnServer.Name = "btnViewOnServer"
        Me.btnViewOnServer.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnViewOnServer.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewOnServer.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnViewOnServer.Values.Image = Global.FenlaNia.My.Resources.Resources.File_Server_13
        Me.btnViewOnServer.Values.Text = resources.GetString("btnViewOnServer.Values.Text")
        Me.tabView.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.tabView.Controls.Add(Me.tlpView)
        Me.tabView.Flags = 65534
        Me.tabView.LastVisibleSet = True
        resources.ApplyResources(Me.tabView, "tabView")
        Me.tabView.Name = "tabView"
        Me.tabView.UniqueName = "C5CC064E69DE41370D901DCC9A89E188"
        Me.tlpView.BackColor = System.Drawing.Color.Transparent
        Me.tlpView.BackgroundImage = Global.FenlaNia.My.Resources.Resources.Outlook_View_Empty_bg
        resources.ApplyResources(Me.tlpView, "tlpView")
        Me.tlpView.Controls.Add(Me.tlpViewArrangement, 2, 0)
        Me.tlpView.Controls.Add(Me.tlpViewGroup, 0, 0)
        Me.tlpView.Controls.Add(Me.tlpViewMessages, 1, 0)
        Me.tlpView.Controls.Add(Me.tlpViewLayout, 3, 0)
        Me.tlpView.Controls.Add(Me.tlpViewWindow, 5, 0)
        Me.tlpView.Name = "tlpView"
        '
        'tlpViewArrangement
        '
        resources.ApplyResources(Me.tlpViewArrangement, "tlpViewArrangement")
        Me.tlpViewArrangement.Controls.Add(Me.tlpViewArrangementItems, 2, 0)
        Me.tlpViewArrangement.Controls.Add(Me.btnMessPreview, 0, 0)
        Me.tlpViewArrangement.Controls.Add(Me.ListViewArrangment2, 1, 0)
        Me.tlpViewArrangement.Name = "tlpViewArrangement"
        '
        'tlpViewArrangementItems
        '
        resources.ApplyResources(Me.tlpViewArrangementItems, "tlpViewArrangementItems")
        Me.tlpViewArrangementItems.Controls.Add(Me.btnExpandCollaps, 0, 2)
        Me.tlpViewArrangementItems.Controls.Add(Me.btnReverseSort, 0, 0)
        Me.tlpViewArrangementItems.Controls.Add(Me.btnAddColumns, 0, 1)
        Me.tlpViewArrangementItems.Name = "tlpViewArrangementItems"
        Me.btnExpandCollaps.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnExpandCollaps.ContextMenuStrip = Me.cmsViewExpandCollaps
        resources.ApplyResources(Me.btnExpandCollaps, "btnExpandCollaps")
        Me.btnExpandCollaps.Name = "btnExpandCollaps"
        Me.btnExpandCollaps.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnExpandCollaps.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExpandCollaps.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnExpandCollaps.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.btnExpandCollaps.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnExpandCollaps, resources.GetString("btnExpandCollaps.ToolTip"))
        Me.btnExpandCollaps.Values.Image = Global.FenlaNia.My.Resources.Resources.ExpandCollapse13
        Me.btnExpandCollaps.Values.Text = resources.GetString("btnExpandCollaps.Values.Text")
        resources.ApplyResources(Me.cmsViewExpandCollaps, "cmsViewExpandCollaps")
        Me.cmsViewExpandCollaps.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripViewExpandCollaps1, Me.ToolStripViewExpandCollaps2, Me.ToolStripViewExpandCollaps3, Me.ToolStripViewExpandCollaps4})
        Me.cmsViewExpandCollaps.Name = "cmsHomeClean"
        Me.ToolStripViewExpandCollaps1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.ToolStripViewExpandCollaps1, "ToolStripViewExpandCollaps1")
        Me.ToolStripViewExpandCollaps1.Name = "ToolStripViewExpandCollaps1"
        Me.ToolStripViewExpandCollaps2.Name = "ToolStripViewExpandCollaps2"
        resources.ApplyResources(Me.ToolStripViewExpandCollaps2, "ToolStripViewExpandCollaps2")
        Me.ToolStripViewExpandCollaps3.Name = "ToolStripViewExpandCollaps3"
        resources.ApplyResources(Me.ToolStripViewExpandCollaps3, "ToolStripViewExpandCollaps3")
        Me.ToolStripViewExpandCollaps4.Name = "ToolStripViewExpandCollaps4"
        resources.ApplyResources(Me.ToolStripViewExpandCollaps4, "ToolStripViewExpandCollaps4")
        Me.btnReverseSort.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnReverseSort, "btnReverseSort")
        Me.btnReverseSort.Name = "btnReverseSort"
        Me.btnReverseSort.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnReverseSort.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReverseSort.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnReverseSort.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReverseSort.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnReverseSort, resources.GetString("btnReverseSort.ToolTip"))
        Me.btnReverseSort.Values.Image = Global.FenlaNia.My.Resources.Resources.ReverseSort13
        Me.btnReverseSort.Values.Text = resources.GetString("btnReverseSort.Values.Text")
        Me.btnAddColumns.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnAddColumns, "btnAddColumns")
        Me.btnAddColumns.Name = "btnAddColumns"
        Me.btnAddColumns.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAddColumns.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddColumns.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddColumns.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnAddColumns, resources.GetString("btnAddColumns.ToolTip"))
        Me.btnAddColumns.Values.Image = Global.FenlaNia.My.Resources.Resources.AddColumns13
        Me.btnAddColumns.Values.Text = resources.GetString("btnAddColumns.Values.Text")
        Me.btnMessPreview.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnMessPreview.ContextMenuStrip = Me.cmMessagePreview
        resources.ApplyResources(Me.btnMessPreview, "btnMessPreview")
        Me.btnMessPreview.Name = "btnMessPreview"
        Me.btnMessPreview.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnMessPreview.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMessPreview.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMessPreview.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnMessPreview, resources.GetString("btnMessPreview.ToolTip"))
        Me.btnMessPreview.Values.Image = Global.FenlaNia.My.Resources.Resources.MessagePreview13
        Me.btnMessPreview.Values.Text = resources.GetString("btnMessPreview.Values.Text")
        resources.ApplyResources(Me.cmMessagePreview, "cmMessagePreview")
        Me.cmMessagePreview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem20, Me.ToolStripMenuItem21, Me.ToolStripMenuItem22, Me.ToolStripMenuItem33})
        Me.cmMessagePreview.Name = "cmMessagePreview"
        Me.ToolStripMenuItem20.CheckOnClick = True
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        resources.ApplyResources(Me.ToolStripMenuItem20, "ToolStripMenuItem20")
        Me.ToolStripMenuItem21.Checked = True
        Me.ToolStripMenuItem21.CheckOnClick = True
        Me.ToolStripMenuItem21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        resources.ApplyResources(Me.ToolStripMenuItem21, "ToolStripMenuItem21")
        Me.ToolStripMenuItem22.CheckOnClick = True
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        resources.ApplyResources(Me.ToolStripMenuItem22, "ToolStripMenuItem22")
        Me.ToolStripMenuItem33.CheckOnClick = True
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        resources.ApplyResources(Me.ToolStripMenuItem33, "ToolStripMenuItem33")
        Me.ListViewArrangment2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ListViewArrangment2, "ListViewArrangment2")
        Me.ListViewArrangment2.Items.AddRange(New System.Windows.Forms.ListViewItem() {CType(resources.GetObject("ListViewArrangment2.Items"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListViewArrangment2.Items1"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListViewArrangment2.Items2"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListViewArrangment2.Items3"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListViewArrangment2.Items4"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListViewArrangment2.Items5"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListViewArrangment2.Items6"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListViewArrangment2.Items7"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListViewArrangment2.Items8"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListViewArrangment2.Items9"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListViewArrangment2.Items10"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListViewArrangment2.Items11"), System.Windows.Forms.ListViewItem)})
        Me.ListViewArrangment2.LargeImageList = Me.imgArrangement
        Me.ListViewArrangment2.Name = "ListViewArrangment2"
        Me.ListViewArrangment2.SmallImageList = Me.imgArrangement
        Me.ListViewArrangment2.UseCompatibleStateImageBehavior = False
        '
        'imgArrangement
        '
        Me.imgArrangement.ImageStream = CType(resources.GetObject("imgArrangement.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgArrangement.TransparentColor = System.Drawing.Color.Transparent
        Me.imgArrangement.Images.SetKeyName(0, "Date13.png")
        Me.imgArrangement.Images.SetKeyName(1, "From13.png")
        Me.imgArrangement.Images.SetKeyName(2, "To13.png")
        Me.imgArrangement.Images.SetKeyName(3, "Categorize_Sm13.png")
        Me.imgArrangement.Images.SetKeyName(4, "Flag13.png")
        Me.imgArrangement.Images.SetKeyName(5, "Flag13.png")
        Me.imgArrangement.Images.SetKeyName(6, "Size13.png")
        Me.imgArrangement.Images.SetKeyName(7, "Subject13.png")
        Me.imgArrangement.Images.SetKeyName(8, "ArrType13.png")
        Me.imgArrangement.Images.SetKeyName(9, "FilterHasAttachment13.png")
        Me.imgArrangement.Images.SetKeyName(10, "ArrAccount13.png")
        Me.imgArrangement.Images.SetKeyName(11, "FilterImportant13.png")
        '
        'tlpViewGroup
        '
        resources.ApplyResources(Me.tlpViewGroup, "tlpViewGroup")
        Me.tlpViewGroup.Controls.Add(Me.btnResetView, 0, 0)
        Me.tlpViewGroup.Controls.Add(Me.btnViewSettings, 0, 0)
        Me.tlpViewGroup.Controls.Add(Me.btnCurrentView, 0, 0)
        Me.tlpViewGroup.Name = "tlpViewGroup"
        Me.btnResetView.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnResetView, "btnResetView")
        Me.btnResetView.Name = "btnResetView"
        Me.btnResetView.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnResetView.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetView.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.btnResetView.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnResetView, resources.GetString("btnResetView.ToolTip"))
        Me.btnResetView.Values.Image = Global.FenlaNia.My.Resources.Resources.ResetView13
        Me.btnResetView.Values.Text = resources.GetString("btnResetView.Values.Text")
        Me.btnViewSettings.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnViewSettings, "btnViewSettings")
        Me.btnViewSettings.Name = "btnViewSettings"
        Me.btnViewSettings.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnViewSettings.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewSettings.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnViewSettings.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnViewSettings.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnViewSettings, resources.GetString("btnViewSettings.ToolTip"))
        Me.btnViewSettings.Values.Image = Global.FenlaNia.My.Resources.Resources.ViewSettings13
        Me.btnViewSettings.Values.Text = resources.GetString("btnViewSettings.Values.Text")
        Me.btnCurrentView.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnCurrentView, "btnCurrentView")
        Me.btnCurrentView.Name = "btnCurrentView"
        Me.btnCurrentView.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCurrentView.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCurrentView.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnCurrentView.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCurrentView.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnCurrentView, resources.GetString("btnCurrentView.ToolTip"))
        Me.btnCurrentView.Values.Image = Global.FenlaNia.My.Resources.Resources.changeView13
        Me.btnCurrentView.Values.Text = resources.GetString("btnCurrentView.Values.Text")
        '
        'tlpViewMessages
        '
        resources.ApplyResources(Me.tlpViewMessages, "tlpViewMessages")
        Me.tlpViewMessages.Controls.Add(Me.btnConversationsSettings, 0, 1)
        Me.tlpViewMessages.Controls.Add(Me.chkShowConversations, 0, 0)
        Me.tlpViewMessages.Name = "tlpViewMessages"
        Me.btnConversationsSettings.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnConversationsSettings, "btnConversationsSettings")
        Me.btnConversationsSettings.Name = "btnConversationsSettings"
        Me.btnConversationsSettings.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnConversationsSettings.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConversationsSettings.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.btnConversationsSettings.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.btnConversationsSettings, resources.GetString("btnConversationsSettings.ToolTip"))
        Me.btnConversationsSettings.Values.Image = Global.FenlaNia.My.Resources.Resources.ConverSett13
        Me.btnConversationsSettings.Values.Text = resources.GetString("btnConversationsSettings.Values.Text")
        resources.ApplyResources(Me.chkShowConversations, "chkShowConversations")
        Me.chkShowConversations.Name = "chkShowConversations"
        Me.tolTip.SetToolTip(Me.chkShowConversations, resources.GetString("chkShowConversations.ToolTip"))
        Me.chkShowConversations.UseVisualStyleBackColor = True
        '
        'tlpViewLayout
        '
        resources.ApplyResources(Me.tlpViewLayout, "tlpViewLayout")
        Me.tlpViewLayout.Controls.Add(Me.btnLayoutToDoBar, 0, 0)
        Me.tlpViewLayout.Controls.Add(Me.btnLayoutReadingPane, 0, 0)
        Me.tlpViewLayout.Controls.Add(Me.btnLayoutFolderPane, 0, 0)
        Me.tlpViewLayout.Name = "tlpViewLayout"
        Me.btnLayoutToDoBar.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnLayoutToDoBar.ContextMenuStrip = Me.cmsViewLayoutToDoBar
        resources.ApplyResources(Me.btnLayoutToDoBar, "btnLayoutToDoBar")

    End Sub

End Class
