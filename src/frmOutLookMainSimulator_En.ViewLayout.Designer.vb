Partial Class frmOutLookMainSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutLookMainSimulator_En))
        Dim buttonPadding As System.Windows.Forms.Padding
        Me.btnLayoutToDoBar.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.btnLayoutToDoBar.Name = "btnLayoutToDoBar"
        Me.btnLayoutToDoBar.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnLayoutToDoBar.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        buttonPadding = New System.Windows.Forms.Padding(0)
        Me.btnLayoutToDoBar.StateCommon.Content.Padding = buttonPadding
        Me.btnLayoutToDoBar.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLayoutToDoBar.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnLayoutToDoBar, resources.GetString("btnLayoutToDoBar.ToolTip"))
        Me.btnLayoutToDoBar.Values.Image = My.Resources.Resources.ToDoBar13
        Me.btnLayoutToDoBar.Values.Text = resources.GetString("btnLayoutToDoBar.Values.Text")
        resources.ApplyResources(Me.cmsViewLayoutToDoBar, "cmsViewLayoutToDoBar")
        Me.cmsViewLayoutToDoBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripViewLayoutToDoBar1, Me.ToolStripViewLayoutToDoBar2, Me.ToolStripViewLayoutToDoBar3, Me.ToolStripViewLayoutToDoBar4})
        Me.cmsViewLayoutToDoBar.Name = "cmsHomeClean"
        Me.ToolStripViewLayoutToDoBar1.CheckOnClick = True
        Me.ToolStripViewLayoutToDoBar1.Name = "ToolStripViewLayoutToDoBar1"
        resources.ApplyResources(Me.ToolStripViewLayoutToDoBar1, "ToolStripViewLayoutToDoBar1")
        Me.ToolStripViewLayoutToDoBar2.CheckOnClick = True
        Me.ToolStripViewLayoutToDoBar2.Name = "ToolStripViewLayoutToDoBar2"
        resources.ApplyResources(Me.ToolStripViewLayoutToDoBar2, "ToolStripViewLayoutToDoBar2")
        Me.ToolStripViewLayoutToDoBar3.CheckOnClick = True
        Me.ToolStripViewLayoutToDoBar3.Name = "ToolStripViewLayoutToDoBar3"
        resources.ApplyResources(Me.ToolStripViewLayoutToDoBar3, "ToolStripViewLayoutToDoBar3")
        Me.ToolStripViewLayoutToDoBar4.CheckOnClick = True
        Me.ToolStripViewLayoutToDoBar4.Name = "ToolStripViewLayoutToDoBar4"
        resources.ApplyResources(Me.ToolStripViewLayoutToDoBar4, "ToolStripViewLayoutToDoBar4")
        Me.btnLayoutReadingPane.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnLayoutReadingPane.ContextMenuStrip = Me.cmsViewLayoutReadingPane
        resources.ApplyResources(Me.btnLayoutReadingPane, "btnLayoutReadingPane")
        Me.btnLayoutReadingPane.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.btnLayoutReadingPane.Name = "btnLayoutReadingPane"
        Me.btnLayoutReadingPane.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnLayoutReadingPane.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        buttonPadding = New System.Windows.Forms.Padding(0)
        Me.btnLayoutReadingPane.StateCommon.Content.Padding = buttonPadding
        Me.btnLayoutReadingPane.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLayoutReadingPane.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnLayoutReadingPane, resources.GetString("btnLayoutReadingPane.ToolTip"))
        Me.btnLayoutReadingPane.Values.Image = My.Resources.Resources.ReadingPane13
        Me.btnLayoutReadingPane.Values.Text = resources.GetString("btnLayoutReadingPane.Values.Text")
        resources.ApplyResources(Me.cmsViewLayoutReadingPane, "cmsViewLayoutReadingPane")
        Me.cmsViewLayoutReadingPane.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLayoutReadingPane1, Me.ToolStripLayoutReadingPane2, Me.ToolStripLayoutReadingPane3, Me.ToolStripSeparator15, Me.ToolStripLayoutReadingPane4})
        Me.cmsViewLayoutReadingPane.Name = "cmsHomeClean"
        Me.ToolStripLayoutReadingPane1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLayoutReadingPane1.Image = My.Resources.Resources.View_ReadingPane_Side13
        resources.ApplyResources(Me.ToolStripLayoutReadingPane1, "ToolStripLayoutReadingPane1")
        Me.ToolStripLayoutReadingPane1.Name = "ToolStripLayoutReadingPane1"
        Me.ToolStripLayoutReadingPane2.Image = My.Resources.Resources.View_ReadingPane_Buttom13
        resources.ApplyResources(Me.ToolStripLayoutReadingPane2, "ToolStripLayoutReadingPane2")
        Me.ToolStripLayoutReadingPane2.Name = "ToolStripLayoutReadingPane2"
        Me.ToolStripLayoutReadingPane3.Image = My.Resources.Resources.View_ReadingPane_Closed13
        resources.ApplyResources(Me.ToolStripLayoutReadingPane3, "ToolStripLayoutReadingPane3")
        Me.ToolStripLayoutReadingPane3.Name = "ToolStripLayoutReadingPane3"
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        Me.ToolStripLayoutReadingPane4.Name = "ToolStripLayoutReadingPane4"
        resources.ApplyResources(Me.ToolStripLayoutReadingPane4, "ToolStripLayoutReadingPane4")
        Me.btnLayoutFolderPane.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnLayoutFolderPane.ContextMenuStrip = Me.cmsViewLayoutFolderPane
        resources.ApplyResources(Me.btnLayoutFolderPane, "btnLayoutFolderPane")
        Me.btnLayoutFolderPane.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.btnLayoutFolderPane.Name = "btnLayoutFolderPane"
        Me.btnLayoutFolderPane.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnLayoutFolderPane.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        buttonPadding = New System.Windows.Forms.Padding(0)
        Me.btnLayoutFolderPane.StateCommon.Content.Padding = buttonPadding
        Me.btnLayoutFolderPane.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLayoutFolderPane.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnLayoutFolderPane, resources.GetString("btnLayoutFolderPane.ToolTip"))
        Me.btnLayoutFolderPane.Values.Image = My.Resources.Resources.FolderPane13
        Me.btnLayoutFolderPane.Values.Text = resources.GetString("btnLayoutFolderPane.Values.Text")
        resources.ApplyResources(Me.cmsViewLayoutFolderPane, "cmsViewLayoutFolderPane")
        Me.cmsViewLayoutFolderPane.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripViewLayoutFolderPane1, Me.ToolStripViewLayoutFolderPane2, Me.ToolStripViewLayoutFolderPane3, Me.ToolStripSeparator13, Me.ToolStripViewLayoutFolderPane4, Me.ToolStripSeparator14, Me.ToolStripViewLayoutFolderPane5})
        Me.cmsViewLayoutFolderPane.Name = "cmsHomeClean"
        Me.ToolStripViewLayoutFolderPane1.Checked = True
        Me.ToolStripViewLayoutFolderPane1.CheckOnClick = True
        Me.ToolStripViewLayoutFolderPane1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripViewLayoutFolderPane1.Name = "ToolStripViewLayoutFolderPane1"
        resources.ApplyResources(Me.ToolStripViewLayoutFolderPane1, "ToolStripViewLayoutFolderPane1")
        Me.ToolStripViewLayoutFolderPane2.CheckOnClick = True
        Me.ToolStripViewLayoutFolderPane2.Name = "ToolStripViewLayoutFolderPane2"
        resources.ApplyResources(Me.ToolStripViewLayoutFolderPane2, "ToolStripViewLayoutFolderPane2")
        Me.ToolStripViewLayoutFolderPane3.CheckOnClick = True
        Me.ToolStripViewLayoutFolderPane3.Name = "ToolStripViewLayoutFolderPane3"
        resources.ApplyResources(Me.ToolStripViewLayoutFolderPane3, "ToolStripViewLayoutFolderPane3")
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        Me.ToolStripViewLayoutFolderPane4.Checked = True
        Me.ToolStripViewLayoutFolderPane4.CheckOnClick = True
        Me.ToolStripViewLayoutFolderPane4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripViewLayoutFolderPane4.Name = "ToolStripViewLayoutFolderPane4"
        resources.ApplyResources(Me.ToolStripViewLayoutFolderPane4, "ToolStripViewLayoutFolderPane4")
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        Me.ToolStripViewLayoutFolderPane5.Name = "ToolStripViewLayoutFolderPane5"
        resources.ApplyResources(Me.ToolStripViewLayoutFolderPane5, "ToolStripViewLayoutFolderPane5")
        Me.tlpViewWindow.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.tlpViewWindow, "tlpViewWindow")
        Me.tlpViewWindow.Controls.Add(Me.btnCloseAllItems, 0, 0)
        Me.tlpViewWindow.Controls.Add(Me.btnOpenInNewWindow, 0, 0)
        Me.tlpViewWindow.Controls.Add(Me.btnReminderWindow, 0, 0)
        Me.tlpViewWindow.Name = "tlpViewWindow"
        Me.btnCloseAllItems.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnCloseAllItems, "btnCloseAllItems")
        Me.btnCloseAllItems.Name = "btnCloseAllItems"
        Me.btnCloseAllItems.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCloseAllItems.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        buttonPadding = New System.Windows.Forms.Padding(-2)
        Me.btnCloseAllItems.StateCommon.Content.Padding = buttonPadding
        Me.btnCloseAllItems.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnCloseAllItems.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnCloseAllItems, resources.GetString("btnCloseAllItems.ToolTip"))
        Me.btnCloseAllItems.Values.Image = My.Resources.Resources.CloseAllItems13
        Me.btnCloseAllItems.Values.Text = resources.GetString("btnCloseAllItems.Values.Text")
        Me.btnOpenInNewWindow.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnOpenInNewWindow, "btnOpenInNewWindow")
        Me.btnOpenInNewWindow.Name = "btnOpenInNewWindow"
        Me.btnOpenInNewWindow.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnOpenInNewWindow.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        buttonPadding = New System.Windows.Forms.Padding(-2)
        Me.btnOpenInNewWindow.StateCommon.Content.Padding = buttonPadding
        Me.btnOpenInNewWindow.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnOpenInNewWindow.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnOpenInNewWindow, resources.GetString("btnOpenInNewWindow.ToolTip"))
        Me.btnOpenInNewWindow.Values.Image = My.Resources.Resources.OpenInNewWindow13
        Me.btnOpenInNewWindow.Values.Text = resources.GetString("btnOpenInNewWindow.Values.Text")
        Me.btnReminderWindow.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnReminderWindow, "btnReminderWindow")
        Me.btnReminderWindow.Name = "btnReminderWindow"
        Me.btnReminderWindow.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnReminderWindow.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        buttonPadding = New System.Windows.Forms.Padding(-2)
        Me.btnReminderWindow.StateCommon.Content.Padding = buttonPadding
        Me.btnReminderWindow.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnReminderWindow.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnReminderWindow, resources.GetString("btnReminderWindow.ToolTip"))
        Me.btnReminderWindow.Values.Image = My.Resources.Resources.ReminderWindow13
        Me.btnReminderWindow.Values.Text = resources.GetString("btnReminderWindow.Values.Text")
        Me.tlpActionBar.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tlpActionBar, "tlpActionBar")
        Me.tlpActionBar.Controls.Add(Me.btnRedo, 2, 0)
        Me.tlpActionBar.Name = "tlpActionBar"
        Me.btnRedo.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnRedo, "btnRedo")
        Me.btnRedo.Name = "btnRedo"
        Me.btnRedo.Values.Text = resources.GetString("btnRedo.Values.Text")
        Me.tlpStatusBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tlpStatusBar, "tlpStatusBar")
        Me.tlpStatusBar.Controls.Add(Me.lblPageNumber, 0, 0)
        Me.tlpStatusBar.Controls.Add(Me.lblWords, 1, 0)
        Me.tlpStatusBar.Name = "tlpStatusBar"
        resources.ApplyResources(Me.lblPageNumber, "lblPageNumber")
        Me.lblPageNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblPageNumber.Name = "lblPageNumber"
        resources.ApplyResources(Me.lblWords, "lblWords")
        Me.lblWords.BackColor = System.Drawing.Color.Transparent
        Me.lblWords.Name = "lblWords"
        resources.ApplyResources(Me.cmStoreEV, "cmStoreEV")
        Me.cmStoreEV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem34, Me.ToolStripMenuItem35})
        Me.cmStoreEV.Name = "cmStoreEV"
        Me.ToolStripMenuItem34.BackColor = System.Drawing.Color.White
        Me.ToolStripMenuItem34.Image = My.Resources.Resources.StoreSlcItems13
        resources.ApplyResources(Me.ToolStripMenuItem34, "ToolStripMenuItem34")
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem35.Image = My.Resources.Resources.StoreSlcFolder13
        resources.ApplyResources(Me.ToolStripMenuItem35, "ToolStripMenuItem35")
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        resources.ApplyResources(Me.cmsViewPersonalPart, "cmsViewPersonalPart")
        Me.cmsViewPersonalPart.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripViewPersonalPart1, Me.ToolStripViewPersonalPart2, Me.ToolStripViewPersonalPart3, Me.ToolStripSeparator18, Me.ToolStripViewPersonalPart4})
        Me.cmsViewPersonalPart.Name = "cmsHomeClean"
        Me.ToolStripViewPersonalPart1.Checked = True
        Me.ToolStripViewPersonalPart1.CheckOnClick = True
        Me.ToolStripViewPersonalPart1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripViewPersonalPart1.Name = "ToolStripViewPersonalPart1"
        resources.ApplyResources(Me.ToolStripViewPersonalPart1, "ToolStripViewPersonalPart1")
        Me.ToolStripViewPersonalPart2.CheckOnClick = True
        Me.ToolStripViewPersonalPart2.Name = "ToolStripViewPersonalPart2"
        resources.ApplyResources(Me.ToolStripViewPersonalPart2, "ToolStripViewPersonalPart2")
        Me.ToolStripViewPersonalPart3.CheckOnClick = True
        Me.ToolStripViewPersonalPart3.Name = "ToolStripViewPersonalPart3"
        resources.ApplyResources(Me.ToolStripViewPersonalPart3, "ToolStripViewPersonalPart3")
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        Me.ToolStripViewPersonalPart4.Name = "ToolStripViewPersonalPart4"
        resources.ApplyResources(Me.ToolStripViewPersonalPart4, "ToolStripViewPersonalPart4")
        resources.ApplyResources(Me.cmsPreferencesDialUpConnection, "cmsPreferencesDialUpConnection")
        Me.cmsPreferencesDialUpConnection.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPreferencesDialUpConnection1, Me.ToolStripSeparator11})
        Me.cmsPreferencesDialUpConnection.Name = "cmsHomeClean"
        Me.ToolStripPreferencesDialUpConnection1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripPreferencesDialUpConnection1.Checked = True
        Me.ToolStripPreferencesDialUpConnection1.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.ToolStripPreferencesDialUpConnection1, "ToolStripPreferencesDialUpConnection1")
        Me.ToolStripPreferencesDialUpConnection1.Name = "ToolStripPreferencesDialUpConnection1"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        Me.imgShowListIcons.ImageStream = CType(resources.GetObject("imgShowListIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgShowListIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imgShowListIcons.Images.SetKeyName(0, "outlook_Show_Sort_Date_Ar.png")
        Me.imgShowListIcons.Images.SetKeyName(1, "outlook_Show_Sort_From_Ar.png")
        Me.imgShowListIcons.Images.SetKeyName(2, "outlook_Show_Sort_To_Ar.png")
        Me.imgShowListIcons.Images.SetKeyName(3, "outlook_Show_Sort_Categorize_Ar.png")
        Me.imgShowListIcons.Images.SetKeyName(4, "outlook_Show_Sort_Type_Ar.png")
        Me.imgShowListIcons.Images.SetKeyName(5, "outlook_Show_Sort_Account_Ar.png")
        Me.imgShowListIcons.Images.SetKeyName(6, "outlook_Show_Sort_Prioriety_Ar.png")
        Me.tolTip.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.tolTip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.KryptonButton1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton1, "KryptonButton1")
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton1.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.KryptonButton1.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton1.Values.Image = My.Resources.Resources.MessageOpen_Delete13
        Me.KryptonButton1.Values.Text = resources.GetString("KryptonButton1.Values.Text")
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.KryptonButton2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton2, "KryptonButton2")
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton2.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton2.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.KryptonButton2.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton2.Values.Image = My.Resources.Resources.MessageOpen_Delete13
        Me.KryptonButton2.Values.Text = resources.GetString("KryptonButton2.Values.Text")
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.TableLayoutPanel4, "TableLayoutPanel4")
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        resources.ApplyResources(Me.TableLayoutPanel5, "TableLayoutPanel5")
        Me.TableLayoutPanel5.Controls.Add(Me.KryptonButton3, 0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.KryptonButton3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton3, "KryptonButton3")
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton3.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton3.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.KryptonButton3.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton3.Values.Image = My.Resources.Resources.OneNote13
        Me.KryptonButton3.Values.Text = resources.GetString("KryptonButton3.Values.Text")
        Me.KryptonDropButton1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonDropButton1.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        resources.ApplyResources(Me.KryptonDropButton1, "KryptonDropButton1")
        Me.KryptonDropButton1.Name = "KryptonDropButton1"
        Me.KryptonDropButton1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonDropButton1.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton1.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonDropButton1.Values.Image = My.Resources.Resources.outlook_Move_Rules
        Me.KryptonDropButton1.Values.Text = resources.GetString("KryptonDropButton1.Values.Text")
        resources.ApplyResources(Me.tlpMessageBodyPanel, "tlpMessageBodyPanel")
        Me.tlpMessageBodyPanel.Name = "tlpMessageBodyPanel"
        resources.ApplyResources(Me.TableLayoutPanel15, "TableLayoutPanel15")
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.KryptonGallery1.DropButtonRanges.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonGalleryRange() {Me.KryptonGalleryRange3})
        Me.KryptonGallery1.ImageList = Nothing
        resources.ApplyResources(Me.KryptonGallery1, "KryptonGallery1")
        Me.KryptonGallery1.Name = "KryptonGallery1"
        resources.ApplyResources(Me.TableLayoutPanel16, "TableLayoutPanel16")
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        resources.ApplyResources(Me.btnHomeContactFind, "btnHomeContactFind")
        Me.btnHomeContactFind.FormattingEnabled = True
        Me.btnHomeContactFind.Name = "btnHomeContactFind"
        resources.ApplyResources(Me.TableLayoutPanel14, "TableLayoutPanel14")
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        resources.ApplyResources(Me.TableLayoutPanel13, "TableLayoutPanel13")
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        resources.ApplyResources(Me.TableLayoutPanel12, "TableLayoutPanel12")
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        resources.ApplyResources(Me.TableLayoutPanel11, "TableLayoutPanel11")
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        resources.ApplyResources(Me.TableLayoutPanel10, "TableLayoutPanel10")
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.btnHomeContactCallNewEmail.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnHomeContactCallNewEmail, "btnHomeContactCallNewEmail")
        Me.btnHomeContactCallNewEmail.Name = "btnHomeContactCallNewEmail"
        Me.btnHomeContactCallNewEmail.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnHomeContactCallNewEmail.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHomeContactCallNewEmail.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.btnHomeContactCallNewEmail.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnHomeContactCallNewEmail.Values.Image = My.Resources.Resources.Contact_Email13
        Me.btnHomeContactCallNewEmail.Values.Text = resources.GetString("btnHomeContactCallNewEmail.Values.Text")
        resources.ApplyResources(Me.TableLayoutPanel9, "TableLayoutPanel9")
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        resources.ApplyResources(Me.TableLayoutPanel8, "TableLayoutPanel8")
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        resources.ApplyResources(Me.TableLayoutPanel42, "TableLayoutPanel42")
        Me.TableLayoutPanel42.Name = "TableLayoutPanel42"
        Me.txtSearchPeopleTask.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSearchPeopleTask, "txtSearchPeopleTask")
        Me.txtSearchPeopleTask.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtSearchPeopleTask.Name = "txtSearchPeopleTask"
        resources.ApplyResources(Me.KryptonContextMenuItem4, "KryptonContextMenuItem4")
        Me.ofdFile1.DefaultExt = "*.docx"
        resources.ApplyResources(Me.ofdFile1, "ofdFile1")
        Me.svdFile1.DefaultExt = "*.docx"
        resources.ApplyResources(Me.svdFile1, "svdFile1")
        Me.KryptonContextMenuMonthCalendar1.SelectionEnd = New Date(2012, 2, 7, 0, 0, 0, 0)
        Me.KryptonContextMenuMonthCalendar1.SelectionStart = New Date(2012, 2, 7, 0, 0, 0, 0)
        Me.KryptonContextMenuMonthCalendar1.TodayDate = New Date(2012, 2, 7, 0, 0, 0, 0)
        Me.KryptonContextMenuItems14.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1})
        Me.KryptonContextMenuItem1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuImageSelect7})
        resources.ApplyResources(Me.KryptonContextMenuItem1, "KryptonContextMenuItem1")
        resources.ApplyResources(Me.KryptonContextMenuHeading1, "KryptonContextMenuHeading1")
        resources.ApplyResources(Me.KryptonContextMenuItem3, "KryptonContextMenuItem3")
        resources.ApplyResources(Me.KryptonContextMenuItem5, "KryptonContextMenuItem5")
        resources.ApplyResources(Me.KryptonContextMenuItem6, "KryptonContextMenuItem6")
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.tlpMain)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOutLookMainSimulator_En"
        Me.StateCommon.Header.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.StateCommon.Header.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.TextExtra = ""
        Me.SplitContainerTools.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerTools.ResumeLayout(False)
        Me.SplitContainerToolsInbox.Panel1.ResumeLayout(False)
        Me.SplitContainerToolsInbox.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerToolsInbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerToolsInbox.ResumeLayout(False)
        Me.tlpNavigator.ResumeLayout(False)
        CType(Me.kryptonNavigatorMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kryptonNavigatorMain.ResumeLayout(False)
        CType(Me.kryptonPageMail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kryptonPageMail.ResumeLayout(False)
        Me.kryptonPageMail.PerformLayout()
        Me.cmsMailFolders.ResumeLayout(False)
        Me.cmnuFolderOptions.ResumeLayout(False)
        CType(Me.kryptonPageCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kryptonPageCalendar.ResumeLayout(False)
        Me.tlbMyCalendar.ResumeLayout(False)
        Me.tlbMyCalendar.PerformLayout()
        CType(Me.kryptonPageContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kryptonPageContacts.ResumeLayout(False)
        Me.kryptonPageContacts.PerformLayout()
        CType(Me.kryptonPageTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kryptonPageTasks.ResumeLayout(False)
        Me.tlbTasks.ResumeLayout(False)
        Me.tlbTasks.PerformLayout()
        CType(Me.btnNavagitionOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.btnNavagitionOptions.ResumeLayout(False)
        Me.cmsNavigationOption.ResumeLayout(False)
        Me.SplitContainerToolsInboxMessage.Panel1.ResumeLayout(False)
        Me.SplitContainerToolsInboxMessage.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerToolsInboxMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerToolsInboxMessage.ResumeLayout(False)
        Me.tlpMessageMain.ResumeLayout(False)
        Me.tlpMessageMain.PerformLayout()
        Me.pnlListViewMessages.ResumeLayout(False)
        Me.tlpListViewMessages.ResumeLayout(False)
        Me.cmnuItemMessageProperties.ResumeLayout(False)
        Me.cmsHomeTagsCategorize.ResumeLayout(False)
        Me.cmsHomeTagsFollowUp.ResumeLayout(False)
        Me.pnlMessageDetails.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.cmsContactsFolders.ResumeLayout(False)
        Me.tlpFileLeftMenu.ResumeLayout(False)
        CType(Me.KryptonSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpMain.ResumeLayout(False)
        CType(Me.tabCtrlMainMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCtrlMainMenu.ResumeLayout(False)
        CType(Me.tabFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFile.ResumeLayout(False)
        Me.tlpFileWrap.ResumeLayout(False)
        Me.tlpMainPage.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabHome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHome.ResumeLayout(False)
        Me.tlpHomePanel.ResumeLayout(False)
        Me.tlpTags.ResumeLayout(False)
        Me.tlpTransfer.ResumeLayout(False)
        Me.cmsHomeTransferRules.ResumeLayout(False)
        Me.cmsHomeTransfer.ResumeLayout(False)
        Me.tlpRespondFamily.ResumeLayout(False)
        Me.tlpRespondWrap1.ResumeLayout(False)
        Me.cmsHomeRespond.ResumeLayout(False)
        Me.tlpDeleteFamilyGroup.ResumeLayout(False)
        Me.tlpDeleteFamily.ResumeLayout(False)
        Me.cmsHomeCleanJunk.ResumeLayout(False)
        Me.cmsHomeClean.ResumeLayout(False)
        Me.tlpNewWrap1.ResumeLayout(False)
        Me.cmsNewItems.ResumeLayout(False)
        Me.tlpStyle.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.cmsHomeFindFilterEmail.ResumeLayout(False)
        CType(Me.tabHomeContact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHomeContact.ResumeLayout(False)
        Me.tlpHomeContactPanel.ResumeLayout(False)
        Me.tlpContactsNew.ResumeLayout(False)
        Me.tlpContactsDelete.ResumeLayout(False)
        Me.tlpContactsCalling.ResumeLayout(False)
        Me.tlpContactsGallary.ResumeLayout(False)
        Me.tlpContactsProcedures.ResumeLayout(False)
        Me.tlpContactsShare.ResumeLayout(False)
        Me.tlpContactsMarks.ResumeLayout(False)
        Me.tlpContactsSearch.ResumeLayout(False)
        Me.tlpContactsSearch.PerformLayout()
        CType(Me.tabHomeAppointment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHomeAppointment.ResumeLayout(False)
        Me.tlpHomeAppointmentPanel.ResumeLayout(False)
        Me.tlpShare.ResumeLayout(False)
        Me.cmsHomeAppoPublishOnline.ResumeLayout(False)
        Me.tlpManageCalendars.ResumeLayout(False)
        Me.cmsHomeAppoCalendarGroup.ResumeLayout(False)
        Me.cmsHomeAppoOpenCalendar.ResumeLayout(False)
        Me.tlpGoTo.ResumeLayout(False)
        Me.tlpSkypeMeeting.ResumeLayout(False)
        Me.tlpAppoNew.ResumeLayout(False)
        Me.tlpArrange.ResumeLayout(False)
        Me.tlpFind.ResumeLayout(False)
        Me.tlpFind.PerformLayout()
        CType(Me.tabHomeTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHomeTask.ResumeLayout(False)
        Me.tlbHomeTask.ResumeLayout(False)
        Me.TableLayoutPanel34.ResumeLayout(False)
        Me.TableLayoutPanel33.ResumeLayout(False)
        Me.TableLayoutPanel35.ResumeLayout(False)
        Me.TableLayoutPanel36.ResumeLayout(False)
        Me.TableLayoutPanel37.ResumeLayout(False)
        Me.TableLayoutPanel39.ResumeLayout(False)
        Me.TableLayoutPanel41.ResumeLayout(False)
        Me.TableLayoutPanel38.ResumeLayout(False)
        Me.TableLayoutPanel43.ResumeLayout(False)
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.TableLayoutPanel32.ResumeLayout(False)
        Me.TableLayoutPanel40.ResumeLayout(False)
        CType(Me.tabHomeNote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHomeNote.ResumeLayout(False)
        Me.tlpHomeNote.ResumeLayout(False)
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.tlpNoteAction.ResumeLayout(False)
        Me.TableLayoutPanel27.ResumeLayout(False)
        Me.TableLayoutPanel27.PerformLayout()
        CType(Me.tabSendReceive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSendReceive.ResumeLayout(False)
        Me.tlpSendReceivePanel.ResumeLayout(False)
        Me.tlpSendReceiveWrap1.ResumeLayout(False)
        Me.tlpSendReceiveWrap2.ResumeLayout(False)
        Me.cmsSendReceiveGroup.ResumeLayout(False)
        Me.tlpInstall.ResumeLayout(False)
        Me.tlpServerGroup.ResumeLayout(False)
        Me.tlpServerItems.ResumeLayout(False)
        Me.cmsSendReceiveServerProcessMarkToDownLoad.ResumeLayout(False)
        Me.cmsSendReceiveServerMarkToDownLoad.ResumeLayout(False)
        Me.cmsSendReceiveServerUnMarkToDownLoad.ResumeLayout(False)
        Me.tlpPreferencesGrop.ResumeLayout(False)
        Me.cmsPreferencesDownLoad.ResumeLayout(False)
        CType(Me.tabFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFolder.ResumeLayout(False)
        Me.tlpFolder.ResumeLayout(False)
        Me.tlpFolderNewGroup.ResumeLayout(False)
        Me.tlpFolderProcedureGroup.ResumeLayout(False)
        Me.tlpFolderProcedureItems.ResumeLayout(False)
        Me.tlpFolderClean.ResumeLayout(False)
        Me.tlpDeletedALl.ResumeLayout(False)
        Me.cmsFolderClean.ResumeLayout(False)
        Me.FavoratePanel.ResumeLayout(False)
        Me.tlpFolderPropreties.ResumeLayout(False)
        CType(Me.tabView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabView.ResumeLayout(False)
        Me.tlpView.ResumeLayout(False)
        Me.tlpViewArrangement.ResumeLayout(False)
        Me.tlpViewArrangementItems.ResumeLayout(False)
        Me.cmsViewExpandCollaps.ResumeLayout(False)
        Me.cmMessagePreview.ResumeLayout(False)
        Me.tlpViewGroup.ResumeLayout(False)
        Me.tlpViewMessages.ResumeLayout(False)
        Me.tlpViewMessages.PerformLayout()
        Me.tlpViewLayout.ResumeLayout(False)
        Me.cmsViewLayoutToDoBar.ResumeLayout(False)
        Me.cmsViewLayoutReadingPane.ResumeLayout(False)
        Me.cmsViewLayoutFolderPane.ResumeLayout(False)
        Me.tlpViewWindow.ResumeLayout(False)
        Me.tlpActionBar.ResumeLayout(False)
        Me.tlpStatusBar.ResumeLayout(False)
        Me.tlpStatusBar.PerformLayout()
        Me.cmStoreEV.ResumeLayout(False)
        Me.cmsViewPersonalPart.ResumeLayout(False)
        Me.cmsPreferencesDialUpConnection.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
