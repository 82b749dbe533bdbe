Partial Class frmOutLookMainSimulator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutLookMainSimulator))
        Me.btnLayoutToDoBar.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnLayoutToDoBar.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLayoutToDoBar.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnLayoutToDoBar, resources.GetString("btnLayoutToDoBar.ToolTip"))
        Me.btnLayoutToDoBar.Values.Image = Global.FenlaNia.My.Resources.Resources.ToDoBar13
        Me.btnLayoutToDoBar.Values.Text = resources.GetString("btnLayoutToDoBar.Values.Text")
        resources.ApplyResources(Me.cmsViewLayoutToDoBar, "cmsViewLayoutToDoBar")
        Me.cmsViewLayoutToDoBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripViewLayoutToDoBar4, Me.ToolStripViewLayoutToDoBar5, Me.ToolStripViewLayoutToDoBar6, Me.ToolStripSeparator17, Me.ToolStripViewLayoutToDoBar7})
        Me.cmsViewLayoutToDoBar.Name = "cmsHomeClean"
        Me.ToolStripViewLayoutToDoBar4.CheckOnClick = True
        Me.ToolStripViewLayoutToDoBar4.Name = "ToolStripViewLayoutToDoBar4"
        resources.ApplyResources(Me.ToolStripViewLayoutToDoBar4, "ToolStripViewLayoutToDoBar4")
        Me.ToolStripViewLayoutToDoBar5.CheckOnClick = True
        Me.ToolStripViewLayoutToDoBar5.Name = "ToolStripViewLayoutToDoBar5"
        resources.ApplyResources(Me.ToolStripViewLayoutToDoBar5, "ToolStripViewLayoutToDoBar5")
        Me.ToolStripViewLayoutToDoBar6.CheckOnClick = True
        Me.ToolStripViewLayoutToDoBar6.Name = "ToolStripViewLayoutToDoBar6"
        resources.ApplyResources(Me.ToolStripViewLayoutToDoBar6, "ToolStripViewLayoutToDoBar6")
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        Me.ToolStripViewLayoutToDoBar7.Name = "ToolStripViewLayoutToDoBar7"
        resources.ApplyResources(Me.ToolStripViewLayoutToDoBar7, "ToolStripViewLayoutToDoBar7")
        Me.btnReadingPart.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.btnReadingPart.ContextMenuStrip = Me.cmsViewLayoutReadingPane
        resources.ApplyResources(Me.btnReadingPart, "btnReadingPart")
        Me.btnReadingPart.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.btnReadingPart.Name = "btnReadingPart"
        Me.btnReadingPart.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnReadingPart.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadingPart.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.btnReadingPart.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadingPart.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnReadingPart, resources.GetString("btnReadingPart.ToolTip"))
        Me.btnReadingPart.Values.Image = Global.FenlaNia.My.Resources.Resources.ReadingPane13
        Me.btnReadingPart.Values.Text = resources.GetString("btnReadingPart.Values.Text")
        resources.ApplyResources(Me.cmsViewLayoutReadingPane, "cmsViewLayoutReadingPane")
        Me.cmsViewLayoutReadingPane.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLayoutReadingPane1, Me.ToolStripLayoutReadingPane2, Me.ToolStripLayoutReadingPane3, Me.ToolStripSeparator15, Me.ToolStripLayoutReadingPane4})
        Me.cmsViewLayoutReadingPane.Name = "cmsHomeClean"
        Me.ToolStripLayoutReadingPane1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLayoutReadingPane1.Image = Global.FenlaNia.My.Resources.Resources.View_ReadingPane_Side13
        resources.ApplyResources(Me.ToolStripLayoutReadingPane1, "ToolStripLayoutReadingPane1")
        Me.ToolStripLayoutReadingPane1.Name = "ToolStripLayoutReadingPane1"
        Me.ToolStripLayoutReadingPane2.Image = Global.FenlaNia.My.Resources.Resources.View_ReadingPane_Buttom13
        resources.ApplyResources(Me.ToolStripLayoutReadingPane2, "ToolStripLayoutReadingPane2")
        Me.ToolStripLayoutReadingPane2.Name = "ToolStripLayoutReadingPane2"
        Me.ToolStripLayoutReadingPane3.Image = Global.FenlaNia.My.Resources.Resources.View_ReadingPane_Closed13
        resources.ApplyResources(Me.ToolStripLayoutReadingPane3, "ToolStripLayoutReadingPane3")
        Me.ToolStripLayoutReadingPane3.Name = "ToolStripLayoutReadingPane3"
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        Me.ToolStripLayoutReadingPane4.Name = "ToolStripLayoutReadingPane4"
        resources.ApplyResources(Me.ToolStripLayoutReadingPane4, "ToolStripLayoutReadingPane4")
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
        Me.btnCloseAllItems.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnCloseAllItems.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnCloseAllItems, resources.GetString("btnCloseAllItems.ToolTip"))
        Me.btnCloseAllItems.Values.Image = Global.FenlaNia.My.Resources.Resources.CloseAllItems13
        Me.btnCloseAllItems.Values.Text = resources.GetString("btnCloseAllItems.Values.Text")
        Me.btnOpenInNewWindow.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnOpenInNewWindow, "btnOpenInNewWindow")
        Me.btnOpenInNewWindow.Name = "btnOpenInNewWindow"
        Me.btnOpenInNewWindow.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnOpenInNewWindow.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenInNewWindow.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnOpenInNewWindow.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnOpenInNewWindow, resources.GetString("btnOpenInNewWindow.ToolTip"))
        Me.btnOpenInNewWindow.Values.Image = Global.FenlaNia.My.Resources.Resources.OpenInNewWindow13
        Me.btnOpenInNewWindow.Values.Text = resources.GetString("btnOpenInNewWindow.Values.Text")
        Me.btnReminderWindow.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.btnReminderWindow, "btnReminderWindow")
        Me.btnReminderWindow.Name = "btnReminderWindow"
        Me.btnReminderWindow.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnReminderWindow.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReminderWindow.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.btnReminderWindow.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.btnReminderWindow, resources.GetString("btnReminderWindow.ToolTip"))
        Me.btnReminderWindow.Values.Image = Global.FenlaNia.My.Resources.Resources.ReminderWindow13
        Me.btnReminderWindow.Values.Text = resources.GetString("btnReminderWindow.Values.Text")
        Me.tlpActionBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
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
        Me.tlpStatusBar.Controls.Add(Me.ToolStrip1, 2, 0)
        Me.tlpStatusBar.Name = "tlpStatusBar"
        resources.ApplyResources(Me.lblPageNumber, "lblPageNumber")
        Me.lblPageNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblPageNumber.Name = "lblPageNumber"
        resources.ApplyResources(Me.lblWords, "lblWords")
        Me.lblWords.BackColor = System.Drawing.Color.Transparent
        Me.lblWords.Name = "lblWords"
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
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
        Me.KryptonButton5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton5, "KryptonButton5")
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.KryptonButton5.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton5.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton5.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!)
        Me.KryptonButton5.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonButton5, resources.GetString("KryptonButton5.ToolTip"))
        Me.KryptonButton5.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_NewContactGroup13
        Me.KryptonButton5.Values.Text = resources.GetString("KryptonButton5.Values.Text")
        Me.KryptonButton6.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton6, "KryptonButton6")
        Me.KryptonButton6.Name = "KryptonButton6"
        Me.KryptonButton6.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton6.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton6.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, -5, -1)
        Me.KryptonButton6.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.KryptonButton6.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton6.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonButton6, resources.GetString("KryptonButton6.ToolTip"))
        Me.KryptonButton6.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_NewContact13
        Me.KryptonButton6.Values.Text = resources.GetString("KryptonButton6.Values.Text")
        Me.KryptonDropButton2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonDropButton2, "KryptonDropButton2")
        Me.KryptonDropButton2.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonDropButton2.Name = "KryptonDropButton2"
        Me.KryptonDropButton2.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonDropButton2.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton2.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.KryptonDropButton2.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton2.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonDropButton2, resources.GetString("KryptonDropButton2.ToolTip"))
        Me.KryptonDropButton2.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_NewItem13
        Me.KryptonDropButton2.Values.Text = resources.GetString("KryptonDropButton2.Values.Text")
        Me.KryptonButton7.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton7, "KryptonButton7")
        Me.KryptonButton7.Name = "KryptonButton7"
        Me.KryptonButton7.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton7.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton7.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.KryptonButton7.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonButton7, resources.GetString("KryptonButton7.ToolTip"))
        Me.KryptonButton7.Values.Image = Global.FenlaNia.My.Resources.Resources.MessageOpen_Delete13
        Me.KryptonButton7.Values.Text = resources.GetString("KryptonButton7.Values.Text")
        Me.KryptonDropButton3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonDropButton3, "KryptonDropButton3")
        Me.KryptonDropButton3.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonDropButton3.Name = "KryptonDropButton3"
        Me.KryptonDropButton3.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonDropButton3.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton3.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.KryptonDropButton3.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton3.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonDropButton3, resources.GetString("KryptonDropButton3.ToolTip"))
        Me.KryptonDropButton3.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_More13
        Me.KryptonDropButton3.Values.Text = resources.GetString("KryptonDropButton3.Values.Text")
        Me.KryptonButton8.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton8, "KryptonButton8")
        Me.KryptonButton8.Name = "KryptonButton8"
        Me.KryptonButton8.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton8.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton8.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.KryptonButton8.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.KryptonButton8.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonButton8, resources.GetString("KryptonButton8.ToolTip"))
        Me.KryptonButton8.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_Meeting13
        Me.KryptonButton8.Values.Text = resources.GetString("KryptonButton8.Values.Text")
        Me.KryptonButton9.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton9, "KryptonButton9")
        Me.KryptonButton9.Name = "KryptonButton9"
        Me.KryptonButton9.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton9.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton9.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.KryptonButton9.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonButton9, resources.GetString("KryptonButton9.ToolTip"))
        Me.KryptonButton9.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_Email13
        Me.KryptonButton9.Values.Text = resources.GetString("KryptonButton9.Values.Text")
        Me.KryptonButton10.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton10, "KryptonButton10")
        Me.KryptonButton10.Name = "KryptonButton10"
        Me.KryptonButton10.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton10.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton10.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        Me.KryptonButton10.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonButton10, resources.GetString("KryptonButton10.ToolTip"))
        Me.KryptonButton10.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_OneNote13
        Me.KryptonButton10.Values.Text = resources.GetString("KryptonButton10.Values.Text")
        Me.KryptonButton11.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton11, "KryptonButton11")
        Me.KryptonButton11.Name = "KryptonButton11"
        Me.KryptonButton11.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton11.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton11.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.KryptonButton11.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.KryptonButton11.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonButton11, resources.GetString("KryptonButton11.ToolTip"))
        Me.KryptonButton11.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_MailMerge13
        Me.KryptonButton11.Values.Text = resources.GetString("KryptonButton11.Values.Text")
        Me.KryptonDropButton4.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonDropButton4, "KryptonDropButton4")
        Me.KryptonDropButton4.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.KryptonDropButton4.Name = "KryptonDropButton4"
        Me.KryptonDropButton4.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonDropButton4.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton4.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        Me.KryptonDropButton4.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton4.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonDropButton4, resources.GetString("KryptonDropButton4.ToolTip"))
        Me.KryptonDropButton4.Values.Image = Global.FenlaNia.My.Resources.Resources.Move13
        Me.KryptonDropButton4.Values.Text = resources.GetString("KryptonDropButton4.Values.Text")
        Me.KryptonButton12.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton12, "KryptonButton12")
        Me.KryptonButton12.Name = "KryptonButton12"
        Me.KryptonButton12.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton12.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton12.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.KryptonButton12.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.KryptonButton12.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonButton12, resources.GetString("KryptonButton12.ToolTip"))
        Me.KryptonButton12.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_OpenSharedContact13
        Me.KryptonButton12.Values.Text = resources.GetString("KryptonButton12.Values.Text")
        Me.KryptonButton13.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton13, "KryptonButton13")
        Me.KryptonButton13.Name = "KryptonButton13"
        Me.KryptonButton13.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton13.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton13.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.KryptonButton13.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.KryptonButton13.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonButton13, resources.GetString("KryptonButton13.ToolTip"))
        Me.KryptonButton13.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_ShareContact13
        Me.KryptonButton13.Values.Text = resources.GetString("KryptonButton13.Values.Text")
        Me.KryptonDropButton5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonDropButton5, "KryptonDropButton5")
        Me.KryptonDropButton5.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.KryptonDropButton5.Name = "KryptonDropButton5"
        Me.KryptonDropButton5.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonDropButton5.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton5.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-2)
        Me.KryptonDropButton5.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton5.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonDropButton5, resources.GetString("KryptonDropButton5.ToolTip"))
        Me.KryptonDropButton5.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_ForwardContact13
        Me.KryptonDropButton5.Values.Text = resources.GetString("KryptonDropButton5.Values.Text")
        Me.KryptonButton14.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton14, "KryptonButton14")
        Me.KryptonButton14.Name = "KryptonButton14"
        Me.KryptonButton14.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton14.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton14.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.KryptonButton14.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonButton14, resources.GetString("KryptonButton14.ToolTip"))
        Me.KryptonButton14.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_Private13
        Me.KryptonButton14.Values.Text = resources.GetString("KryptonButton14.Values.Text")
        Me.KryptonDropButton6.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonDropButton6.ContextMenuStrip = Me.cmsHomeTagsFollowUp
        resources.ApplyResources(Me.KryptonDropButton6, "KryptonDropButton6")
        Me.KryptonDropButton6.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.KryptonDropButton6.Name = "KryptonDropButton6"
        Me.KryptonDropButton6.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonDropButton6.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton6.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton6.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonDropButton6, resources.GetString("KryptonDropButton6.ToolTip"))
        Me.KryptonDropButton6.Values.Image = Global.FenlaNia.My.Resources.Resources.FollowUp13
        Me.KryptonDropButton6.Values.Text = resources.GetString("KryptonDropButton6.Values.Text")
        Me.KryptonDropButton7.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonDropButton7.ContextMenuStrip = Me.cmsHomeTagsCategorize
        resources.ApplyResources(Me.KryptonDropButton7, "KryptonDropButton7")
        Me.KryptonDropButton7.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.KryptonDropButton7.Name = "KryptonDropButton7"
        Me.KryptonDropButton7.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonDropButton7.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton7.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton7.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(Me.KryptonDropButton7, resources.GetString("KryptonDropButton7.ToolTip"))
        Me.KryptonDropButton7.Values.Image = Global.FenlaNia.My.Resources.Resources.Categorize13
        Me.KryptonDropButton7.Values.Text = resources.GetString("KryptonDropButton7.Values.Text")
        Me.KryptonButton15.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton15, "KryptonButton15")
        Me.KryptonButton15.Name = "KryptonButton15"
        Me.KryptonButton15.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton15.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton15.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton15.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(Me.KryptonButton15, resources.GetString("KryptonButton15.ToolTip"))
        Me.KryptonButton15.Values.Image = Global.FenlaNia.My.Resources.Resources.AddressBook13
        Me.KryptonButton15.Values.Text = resources.GetString("KryptonButton15.Values.Text")
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.KryptonButton1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(Me.KryptonButton1, "KryptonButton1")
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton1.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.KryptonButton1.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonButton1.Values.Image = Global.FenlaNia.My.Resources.Resources.MessageOpen_Delete13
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
        Me.KryptonButton2.Values.Image = Global.FenlaNia.My.Resources.Resources.MessageOpen_Delete13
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
        Me.KryptonButton3.Values.Image = Global.FenlaNia.My.Resources.Resources.OneNote13
        Me.KryptonButton3.Values.Text = resources.GetString("KryptonButton3.Values.Text")
        Me.KryptonDropButton1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.KryptonDropButton1.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        resources.ApplyResources(Me.KryptonDropButton1, "KryptonDropButton1")
        Me.KryptonDropButton1.Name = "KryptonDropButton1"
        Me.KryptonDropButton1.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonDropButton1.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonDropButton1.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonDropButton1.Values.Image = Global.FenlaNia.My.Resources.Resources.outlook_Move_Rules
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
        Me.btnHomeContactCallNewEmail.Values.Image = Global.FenlaNia.My.Resources.Resources.Contact_Email13
        Me.btnHomeContactCallNewEmail.Values.Text = resources.GetString("btnHomeContactCallNewEmail.Values.Text")
        resources.ApplyResources(Me.TableLayoutPanel9, "TableLayoutPanel9")
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        resources.ApplyResources(Me.TableLayoutPanel8, "TableLayoutPanel8")
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel19.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel19.BackgroundImage = Global.FenlaNia.My.Resources.Resources.Outlook_HomeContact_Empty_bg_Ar13
        resources.ApplyResources(Me.TableLayoutPanel19, "TableLayoutPanel19")
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        resources.ApplyResources(Me.TableLayoutPanel20, "TableLayoutPanel20")
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        resources.ApplyResources(Me.TableLayoutPanel21, "TableLayoutPanel21")
        Me.TableLayoutPanel21.Controls.Add(Me.KryptonButton7, 0, 0)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        resources.ApplyResources(Me.TableLayoutPanel22, "TableLayoutPanel22")
        Me.TableLayoutPanel22.Controls.Add(Me.KryptonDropButton3, 0, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.KryptonButton8, 0, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.KryptonButton9, 0, 0)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        resources.ApplyResources(Me.TableLayoutPanel23, "TableLayoutPanel23")
        Me.TableLayoutPanel23.Controls.Add(Me.ListView1, 0, 0)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ListView1, "ListView1")
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {CType(resources.GetObject("ListView1.Items"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListView1.Items1"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListView1.Items2"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("ListView1.Items3"), System.Windows.Forms.ListViewItem)})
        Me.ListView1.LargeImageList = Me.imgCurrentView
        Me.ListView1.Name = "ListView1"
        Me.ListView1.SmallImageList = Me.imgCurrentView
        Me.ListView1.UseCompatibleStateImageBehavior = False
        resources.ApplyResources(Me.TableLayoutPanel24, "TableLayoutPanel24")
        Me.TableLayoutPanel24.Controls.Add(Me.KryptonButton10, 0, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.KryptonButton11, 0, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.KryptonDropButton4, 0, 0)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        resources.ApplyResources(Me.TableLayoutPanel25, "TableLayoutPanel25")
        Me.TableLayoutPanel25.Controls.Add(Me.KryptonButton12, 2, 0)
        Me.TableLayoutPanel25.Controls.Add(Me.KryptonButton13, 1, 0)
        Me.TableLayoutPanel25.Controls.Add(Me.KryptonDropButton5, 0, 0)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        resources.ApplyResources(Me.TableLayoutPanel26, "TableLayoutPanel26")
        Me.TableLayoutPanel26.Controls.Add(Me.KryptonButton14, 0, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.KryptonDropButton6, 0, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.KryptonDropButton7, 0, 0)
        Me.TableLayoutPanel26.Name = "TableLayoutPanel26"
        resources.ApplyResources(Me.TableLayoutPanel27, "TableLayoutPanel27")
        Me.TableLayoutPanel27.Controls.Add(Me.KryptonButton15, 0, 1)
        Me.TableLayoutPanel27.Name = "TableLayoutPanel27"
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox2, "TextBox2")
    End Sub

End Class
