Partial Public Class frmOutLookMainSimulator_En
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutLookMainSimulator_En))
        btnHomeContactShareOpenContact.Values.Image = My.Resources.Resources.Contact_OpenSharedContact13
        btnHomeContactShareOpenContact.Values.Text = resources.GetString("btnHomeContactShareOpenContact.Values.Text")
        btnHomeContactShareContact.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnHomeContactShareContact, "btnHomeContactShareContact")
        btnHomeContactShareContact.Name = "btnHomeContactShareContact"
        btnHomeContactShareContact.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnHomeContactShareContact.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHomeContactShareContact.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!)
        btnHomeContactShareContact.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnHomeContactShareContact, resources.GetString("btnHomeContactShareContact.ToolTip"))
        btnHomeContactShareContact.Values.Image = My.Resources.Resources.Contact_ShareContact13
        btnHomeContactShareContact.Values.Text = resources.GetString("btnHomeContactShareContact.Values.Text")
        btnHomeContactShareRedirectContact.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnHomeContactShareRedirectContact, "btnHomeContactShareRedirectContact")
        btnHomeContactShareRedirectContact.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        btnHomeContactShareRedirectContact.Name = "btnHomeContactShareRedirectContact"
        btnHomeContactShareRedirectContact.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnHomeContactShareRedirectContact.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHomeContactShareRedirectContact.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        btnHomeContactShareRedirectContact.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHomeContactShareRedirectContact.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnHomeContactShareRedirectContact, resources.GetString("btnHomeContactShareRedirectContact.ToolTip"))
        btnHomeContactShareRedirectContact.Values.Image = My.Resources.Resources.Contact_ForwardContact13
        btnHomeContactShareRedirectContact.Values.Text = resources.GetString("btnHomeContactShareRedirectContact.Values.Text")
        resources.ApplyResources(Me.tlpContactsMarks, "tlpContactsMarks")
        Me.tlpContactsMarks.Controls.Add(Me.btnHomeContactMarksSpecial, 0, 0)
        Me.tlpContactsMarks.Controls.Add(Me.btnHomeContactMarksFollow, 0, 0)
        Me.tlpContactsMarks.Controls.Add(Me.btnHomeContactMarksClasified, 0, 0)
        Me.tlpContactsMarks.Name = "tlpContactsMarks"
        btnHomeContactMarksSpecial.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnHomeContactMarksSpecial, "btnHomeContactMarksSpecial")
        btnHomeContactMarksSpecial.Name = "btnHomeContactMarksSpecial"
        btnHomeContactMarksSpecial.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnHomeContactMarksSpecial.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHomeContactMarksSpecial.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        btnHomeContactMarksSpecial.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnHomeContactMarksSpecial, resources.GetString("btnHomeContactMarksSpecial.ToolTip"))
        btnHomeContactMarksSpecial.Values.Image = My.Resources.Resources.Contact_Private13
        btnHomeContactMarksSpecial.Values.Text = resources.GetString("btnHomeContactMarksSpecial.Values.Text")
        btnHomeContactMarksFollow.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnHomeContactMarksFollow, "btnHomeContactMarksFollow")
        btnHomeContactMarksFollow.Name = "btnHomeContactMarksFollow"
        btnHomeContactMarksFollow.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnHomeContactMarksFollow.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHomeContactMarksFollow.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHomeContactMarksFollow.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnHomeContactMarksFollow, resources.GetString("btnHomeContactMarksFollow.ToolTip"))
        btnHomeContactMarksFollow.Values.Image = My.Resources.Resources.FollowUp13
        btnHomeContactMarksFollow.Values.Text = resources.GetString("btnHomeContactMarksFollow.Values.Text")
        btnHomeContactMarksClasified.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnHomeContactMarksClasified, "btnHomeContactMarksClasified")
        btnHomeContactMarksClasified.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        btnHomeContactMarksClasified.Name = "btnHomeContactMarksClasified"
        btnHomeContactMarksClasified.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnHomeContactMarksClasified.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHomeContactMarksClasified.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        btnHomeContactMarksClasified.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHomeContactMarksClasified.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnHomeContactMarksClasified, resources.GetString("btnHomeContactMarksClasified.ToolTip"))
        btnHomeContactMarksClasified.Values.Image = My.Resources.Resources.Categorize13
        btnHomeContactMarksClasified.Values.Text = resources.GetString("btnHomeContactMarksClasified.Values.Text")
        resources.ApplyResources(Me.tlpContactsSearch, "tlpContactsSearch")
        Me.tlpContactsSearch.Controls.Add(Me.btnHomeContactFindBookAddress, 0, 1)
        Me.tlpContactsSearch.Controls.Add(Me.TextBox1, 0, 0)
        Me.tlpContactsSearch.Name = "tlpContactsSearch"
        btnHomeContactFindBookAddress.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnHomeContactFindBookAddress, "btnHomeContactFindBookAddress")
        btnHomeContactFindBookAddress.Name = "btnHomeContactFindBookAddress"
        btnHomeContactFindBookAddress.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnHomeContactFindBookAddress.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHomeContactFindBookAddress.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHomeContactFindBookAddress.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(btnHomeContactFindBookAddress, resources.GetString("btnHomeContactFindBookAddress.ToolTip"))
        btnHomeContactFindBookAddress.Values.Image = My.Resources.Resources.AddressBook13
        btnHomeContactFindBookAddress.Values.Text = resources.GetString("btnHomeContactFindBookAddress.Values.Text")
        TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(TextBox1, "TextBox1")
        TextBox1.ForeColor = System.Drawing.SystemColors.WindowFrame
        TextBox1.Name = "TextBox1"
        tabHomeAppointment.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        tabHomeAppointment.Controls.Add(Me.tlpHomeAppointmentPanel)
        tabHomeAppointment.Flags = 65534
        tabHomeAppointment.LastVisibleSet = True
        resources.ApplyResources(tabHomeAppointment, "tabHomeAppointment")
        tabHomeAppointment.Name = "tabHomeAppointment"
        tabHomeAppointment.UniqueName = "78E1F1DBA7274A218E8DBD15DA0DD93B"
        tlpHomeAppointmentPanel.BackColor = System.Drawing.Color.Transparent
        tlpHomeAppointmentPanel.BackgroundImage = My.Resources.Resources.Outlook_Home_Appointment_Empty
        resources.ApplyResources(tlpHomeAppointmentPanel, "tlpHomeAppointmentPanel")
        tlpHomeAppointmentPanel.Controls.Add(Me.tlpShare, 5, 0)
        tlpHomeAppointmentPanel.Controls.Add(Me.tlpManageCalendars, 4, 0)
        tlpHomeAppointmentPanel.Controls.Add(Me.tlpGoTo, 2, 0)
        tlpHomeAppointmentPanel.Controls.Add(Me.tlpSkypeMeeting, 1, 0)
        tlpHomeAppointmentPanel.Controls.Add(Me.tlpAppoNew, 0, 0)
        tlpHomeAppointmentPanel.Controls.Add(Me.tlpArrange, 3, 0)
        tlpHomeAppointmentPanel.Controls.Add(Me.tlpFind, 6, 0)
        tlpHomeAppointmentPanel.Name = "tlpHomeAppointmentPanel"
        resources.ApplyResources(Me.tlpShare, "tlpShare")
        Me.tlpShare.Controls.Add(Me.btnShareShareCalendar, 0, 0)
        Me.tlpShare.Controls.Add(Me.btnShareEmailCalendar, 0, 0)
        Me.tlpShare.Controls.Add(Me.btnSharePublishOnline, 1, 0)
        Me.tlpShare.Controls.Add(Me.btnShareCalendarPermissions, 3, 0)
        Me.tlpShare.Name = "tlpShare"
        btnShareShareCalendar.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnShareShareCalendar, "btnShareShareCalendar")
        btnShareShareCalendar.Name = "btnShareShareCalendar"
        btnShareShareCalendar.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnShareShareCalendar.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnShareShareCalendar.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!)
        btnShareShareCalendar.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnShareShareCalendar, resources.GetString("btnShareShareCalendar.ToolTip"))
        btnShareShareCalendar.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_ShareCalendar
        btnShareShareCalendar.Values.Text = resources.GetString("btnShareShareCalendar.Values.Text")
        btnShareEmailCalendar.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnShareEmailCalendar, "btnShareEmailCalendar")
        btnShareEmailCalendar.Name = "btnShareEmailCalendar"
        btnShareEmailCalendar.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnShareEmailCalendar.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnShareEmailCalendar.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!)
        btnShareEmailCalendar.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnShareEmailCalendar, resources.GetString("btnShareEmailCalendar.ToolTip"))
        btnShareEmailCalendar.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_EmailCalendar
        btnShareEmailCalendar.Values.Text = resources.GetString("btnShareEmailCalendar.Values.Text")
        btnSharePublishOnline.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        btnSharePublishOnline.ContextMenuStrip = Me.cmsHomeAppoPublishOnline
        resources.ApplyResources(btnSharePublishOnline, "btnSharePublishOnline")
        btnSharePublishOnline.Name = "btnSharePublishOnline"
        btnSharePublishOnline.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnSharePublishOnline.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnSharePublishOnline.StateCommon.Content.LongText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnSharePublishOnline.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnSharePublishOnline.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnSharePublishOnline.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnSharePublishOnline.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnSharePublishOnline.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnSharePublishOnline.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnSharePublishOnline, resources.GetString("btnSharePublishOnline.ToolTip"))
        btnSharePublishOnline.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_PublishOnline
        btnSharePublishOnline.Values.Text = resources.GetString("btnSharePublishOnline.Values.Text")
        resources.ApplyResources(Me.cmsHomeAppoPublishOnline, "cmsHomeAppoPublishOnline")
        Me.cmsHomeAppoPublishOnline.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator31, Me.tsmiPublishToWeb})
        Me.cmsHomeAppoPublishOnline.Name = "cmsHomeClean"
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        resources.ApplyResources(Me.ToolStripSeparator31, "ToolStripSeparator31")
        Me.tsmiPublishToWeb.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsmiPublishToWeb.Image = My.Resources.Resources.OtherFolder13
        resources.ApplyResources(Me.tsmiPublishToWeb, "tsmiPublishToWeb")
        Me.tsmiPublishToWeb.Name = "tsmiPublishToWeb"
        btnShareCalendarPermissions.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnShareCalendarPermissions, "btnShareCalendarPermissions")
        btnShareCalendarPermissions.Name = "btnShareCalendarPermissions"
        btnShareCalendarPermissions.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnShareCalendarPermissions.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnShareCalendarPermissions.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!)
        btnShareCalendarPermissions.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnShareCalendarPermissions, resources.GetString("btnShareCalendarPermissions.ToolTip"))
        btnShareCalendarPermissions.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_CalendarPermissions
        btnShareCalendarPermissions.Values.Text = resources.GetString("btnShareCalendarPermissions.Values.Text")
        resources.ApplyResources(Me.tlpManageCalendars, "tlpManageCalendars")
        Me.tlpManageCalendars.Controls.Add(Me.btnMangeCalendarGroups, 0, 0)
        Me.tlpManageCalendars.Controls.Add(Me.btnMangeOpenCalendar, 0, 0)
        Me.tlpManageCalendars.Name = "tlpManageCalendars"
        btnMangeCalendarGroups.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        btnMangeCalendarGroups.ContextMenuStrip = Me.cmsHomeAppoCalendarGroup
        resources.ApplyResources(btnMangeCalendarGroups, "btnMangeCalendarGroups")
        btnMangeCalendarGroups.Name = "btnMangeCalendarGroups"
        btnMangeCalendarGroups.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnMangeCalendarGroups.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnMangeCalendarGroups.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnMangeCalendarGroups.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnMangeCalendarGroups.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnMangeCalendarGroups, resources.GetString("btnMangeCalendarGroups.ToolTip"))
        btnMangeCalendarGroups.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_CalendarGroups
        btnMangeCalendarGroups.Values.Text = resources.GetString("btnMangeCalendarGroups.Values.Text")
        resources.ApplyResources(Me.cmsHomeAppoCalendarGroup, "cmsHomeAppoCalendarGroup")
        Me.cmsHomeAppoCalendarGroup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator30, Me.tsmiCreateNewCalendar, Me.tsmiSaveNewCalendarGroup})
        Me.cmsHomeAppoCalendarGroup.Name = "cmsHomeClean"
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        resources.ApplyResources(Me.ToolStripSeparator30, "ToolStripSeparator30")
        Me.tsmiCreateNewCalendar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsmiCreateNewCalendar.Image = My.Resources.Resources.OtherFolder13
        resources.ApplyResources(Me.tsmiCreateNewCalendar, "tsmiCreateNewCalendar")
        Me.tsmiCreateNewCalendar.Name = "tsmiCreateNewCalendar"
        Me.tsmiSaveNewCalendarGroup.Image = My.Resources.Resources.CopyToFolder13
        resources.ApplyResources(Me.tsmiSaveNewCalendarGroup, "tsmiSaveNewCalendarGroup")
        Me.tsmiSaveNewCalendarGroup.Name = "tsmiSaveNewCalendarGroup"
        btnMangeOpenCalendar.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        btnMangeOpenCalendar.ContextMenuStrip = Me.cmsHomeAppoOpenCalendar
        resources.ApplyResources(btnMangeOpenCalendar, "btnMangeOpenCalendar")
        btnMangeOpenCalendar.Name = "btnMangeOpenCalendar"
        btnMangeOpenCalendar.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnMangeOpenCalendar.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnMangeOpenCalendar.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnMangeOpenCalendar.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnMangeOpenCalendar.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnMangeOpenCalendar, resources.GetString("btnMangeOpenCalendar.ToolTip"))
        btnMangeOpenCalendar.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_OpenCalendar
        btnMangeOpenCalendar.Values.Text = resources.GetString("btnMangeOpenCalendar.Values.Text")
        resources.ApplyResources(Me.cmsHomeAppoOpenCalendar, "cmsHomeAppoOpenCalendar")
        Me.cmsHomeAppoOpenCalendar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator29, Me.tsmiFromAdderss, Me.tsmiFromRoom, Me.tsmiFromInternet})
        Me.cmsHomeAppoOpenCalendar.Name = "cmsHomeClean"
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        resources.ApplyResources(Me.ToolStripSeparator29, "ToolStripSeparator29")
        Me.tsmiFromAdderss.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsmiFromAdderss.Image = My.Resources.Resources.OtherFolder13
        resources.ApplyResources(Me.tsmiFromAdderss, "tsmiFromAdderss")
        Me.tsmiFromAdderss.Name = "tsmiFromAdderss"
        Me.tsmiFromRoom.Image = My.Resources.Resources.CopyToFolder13
        resources.ApplyResources(Me.tsmiFromRoom, "tsmiFromRoom")
        Me.tsmiFromRoom.Name = "tsmiFromRoom"
        Me.tsmiFromInternet.Image = My.Resources.Resources.alwaysMoveMsg13
        resources.ApplyResources(Me.tsmiFromInternet, "tsmiFromInternet")
        Me.tsmiFromInternet.Name = "tsmiFromInternet"
        resources.ApplyResources(Me.tlpGoTo, "tlpGoTo")
        Me.tlpGoTo.Controls.Add(Me.btnGoToToday, 0, 0)
        Me.tlpGoTo.Controls.Add(Me.btnGoToNext7Days, 1, 0)
        Me.tlpGoTo.Name = "tlpGoTo"
        btnGoToToday.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnGoToToday, "btnGoToToday")
        btnGoToToday.Name = "btnGoToToday"
        btnGoToToday.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnGoToToday.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        btnGoToToday.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        btnGoToToday.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.tolTip.SetToolTip(btnGoToToday, resources.GetString("btnGoToToday.ToolTip"))
        btnGoToToday.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_Today
        btnGoToToday.Values.Text = resources.GetString("btnGoToToday.Values.Text")
        btnGoToNext7Days.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnGoToNext7Days, "btnGoToNext7Days")
        btnGoToNext7Days.Name = "btnGoToNext7Days"
        btnGoToNext7Days.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnGoToNext7Days.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnGoToNext7Days.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 3, -1, -1)
        btnGoToNext7Days.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        btnGoToNext7Days.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnGoToNext7Days, resources.GetString("btnGoToNext7Days.ToolTip"))
        btnGoToNext7Days.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_Next7Days
        btnGoToNext7Days.Values.Text = resources.GetString("btnGoToNext7Days.Values.Text")
        resources.ApplyResources(Me.tlpSkypeMeeting, "tlpSkypeMeeting")
        Me.tlpSkypeMeeting.Controls.Add(Me.btnNewSkype, 1, 0)
        Me.tlpSkypeMeeting.Name = "tlpSkypeMeeting"
        btnNewSkype.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnNewSkype, "btnNewSkype")
        btnNewSkype.Name = "btnNewSkype"
        btnNewSkype.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnNewSkype.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnNewSkype.StateCommon.Content.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnNewSkype.StateCommon.Content.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnNewSkype.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        btnNewSkype.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnNewSkype.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnNewSkype, resources.GetString("btnNewSkype.ToolTip"))
        btnNewSkype.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_Skype
        btnNewSkype.Values.Text = resources.GetString("btnNewSkype.Values.Text")
        resources.ApplyResources(Me.tlpAppoNew, "tlpAppoNew")
        Me.tlpAppoNew.Controls.Add(Me.btnNewMeeting, 0, 0)
        Me.tlpAppoNew.Controls.Add(Me.btnNewAppointment, 0, 0)
        Me.tlpAppoNew.Controls.Add(Me.KryptonDropButton9, 1, 0)
        Me.tlpAppoNew.Name = "tlpAppoNew"
        btnNewMeeting.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnNewMeeting, "btnNewMeeting")
        btnNewMeeting.Name = "btnNewMeeting"
        btnNewMeeting.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnNewMeeting.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnNewMeeting.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        btnNewMeeting.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        btnNewMeeting.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.True
        btnNewMeeting.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnNewMeeting.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnNewMeeting, resources.GetString("btnNewMeeting.ToolTip"))
        btnNewMeeting.Values.Image = My.Resources.Resources.Outlook_Home_New_Meeting_Appointment
        btnNewMeeting.Values.Text = resources.GetString("btnNewMeeting.Values.Text")
        btnNewAppointment.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnNewAppointment, "btnNewAppointment")
        btnNewAppointment.Name = "btnNewAppointment"
        btnNewAppointment.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnNewAppointment.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnNewAppointment.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        btnNewAppointment.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        btnNewAppointment.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        btnNewAppointment.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnNewAppointment, resources.GetString("btnNewAppointment.ToolTip"))
        btnNewAppointment.Values.Image = My.Resources.Resources.Outlook_Home_New_Appointment
        btnNewAppointment.Values.Text = resources.GetString("btnNewAppointment.Values.Text")
        KryptonDropButton9.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        KryptonDropButton9.ContextMenuStrip = Me.cmsNewItems
        resources.ApplyResources(KryptonDropButton9, "KryptonDropButton9")
        KryptonDropButton9.Name = "KryptonDropButton9"
        KryptonDropButton9.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        KryptonDropButton9.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KryptonDropButton9.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        KryptonDropButton9.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        KryptonDropButton9.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(KryptonDropButton9, resources.GetString("KryptonDropButton9.ToolTip"))
        KryptonDropButton9.Values.Image = My.Resources.Resources.NewItem13
        KryptonDropButton9.Values.Text = resources.GetString("KryptonDropButton9.Values.Text")
        resources.ApplyResources(Me.tlpArrange, "tlpArrange")
        Me.tlpArrange.Controls.Add(Me.btnArrangeWeek, 0, 0)
        Me.tlpArrange.Controls.Add(Me.btnArrangeMonth, 0, 0)
        Me.tlpArrange.Controls.Add(Me.btnArrangeDay, 0, 0)
        Me.tlpArrange.Controls.Add(Me.btnArrangeWorkWeek, 0, 0)
        Me.tlpArrange.Controls.Add(Me.btnArrangeScheduleView, 4, 0)
        Me.tlpArrange.Name = "tlpArrange"
        btnArrangeWeek.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnArrangeWeek, "btnArrangeWeek")
        btnArrangeWeek.Name = "btnArrangeWeek"
        btnArrangeWeek.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnArrangeWeek.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        btnArrangeWeek.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        btnArrangeWeek.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.tolTip.SetToolTip(btnArrangeWeek, resources.GetString("btnArrangeWeek.ToolTip"))
        btnArrangeWeek.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_Week
        btnArrangeWeek.Values.Text = resources.GetString("btnArrangeWeek.Values.Text")
        btnArrangeMonth.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnArrangeMonth, "btnArrangeMonth")
        btnArrangeMonth.Name = "btnArrangeMonth"
        btnArrangeMonth.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnArrangeMonth.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        btnArrangeMonth.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        btnArrangeMonth.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.tolTip.SetToolTip(btnArrangeMonth, resources.GetString("btnArrangeMonth.ToolTip"))
        btnArrangeMonth.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_Month
        btnArrangeMonth.Values.Text = resources.GetString("btnArrangeMonth.Values.Text")
        btnArrangeDay.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnArrangeDay, "btnArrangeDay")
        btnArrangeDay.Name = "btnArrangeDay"
        btnArrangeDay.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnArrangeDay.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        btnArrangeDay.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        btnArrangeDay.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.tolTip.SetToolTip(btnArrangeDay, resources.GetString("btnArrangeDay.ToolTip"))
        btnArrangeDay.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_Day
        btnArrangeDay.Values.Text = resources.GetString("btnArrangeDay.Values.Text")
        btnArrangeWorkWeek.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnArrangeWorkWeek, "btnArrangeWorkWeek")
        btnArrangeWorkWeek.Name = "btnArrangeWorkWeek"
        btnArrangeWorkWeek.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnArrangeWorkWeek.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        btnArrangeWorkWeek.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        btnArrangeWorkWeek.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.tolTip.SetToolTip(btnArrangeWorkWeek, resources.GetString("btnArrangeWorkWeek.ToolTip"))
        btnArrangeWorkWeek.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_WorkWeek
        btnArrangeWorkWeek.Values.Text = resources.GetString("btnArrangeWorkWeek.Values.Text")
        btnArrangeScheduleView.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnArrangeScheduleView, "btnArrangeScheduleView")
        btnArrangeScheduleView.Name = "btnArrangeScheduleView"
        btnArrangeScheduleView.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnArrangeScheduleView.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        btnArrangeScheduleView.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!)
        btnArrangeScheduleView.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.tolTip.SetToolTip(btnArrangeScheduleView, resources.GetString("btnArrangeScheduleView.ToolTip"))
        btnArrangeScheduleView.Values.Image = My.Resources.Resources.Outlook_Home_Appointment_SchedualeView
        btnArrangeScheduleView.Values.Text = resources.GetString("btnArrangeScheduleView.Values.Text")
        resources.ApplyResources(Me.tlpFind, "tlpFind")
        Me.tlpFind.Controls.Add(Me.btnFindAddress, 0, 1)
        Me.tlpFind.Controls.Add(Me.txtFindSearch, 0, 0)
        Me.tlpFind.Name = "tlpFind"
        btnFindAddress.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnFindAddress, "btnFindAddress")
        btnFindAddress.Name = "btnFindAddress"
        btnFindAddress.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnFindAddress.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFindAddress.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFindAddress.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(btnFindAddress, resources.GetString("btnFindAddress.ToolTip"))
        btnFindAddress.Values.Image = My.Resources.Resources.AddressBook13
        btnFindAddress.Values.Text = resources.GetString("btnFindAddress.Values.Text")
        txtFindSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtFindSearch.ForeColor = System.Drawing.SystemColors.WindowFrame
        resources.ApplyResources(txtFindSearch, "txtFindSearch")
        txtFindSearch.Name = "txtFindSearch"
        tabHomeTask.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        tabHomeTask.Controls.Add(Me.tlbHomeTask)
        tabHomeTask.Flags = 65534
        tabHomeTask.LastVisibleSet = True
        resources.ApplyResources(tabHomeTask, "tabHomeTask")
        tabHomeTask.Name = "tabHomeTask"
        tabHomeTask.UniqueName = "13A1B62D16EC4D40B1B12420DEA29729"
        tlbHomeTask.BackColor = System.Drawing.Color.Transparent
        tlbHomeTask.BackgroundImage = My.Resources.Resources.Outlook_Task_Home_En
        resources.ApplyResources(tlbHomeTask, "tlbHomeTask")
        tlbHomeTask.Controls.Add(Me.TableLayoutPanel34, 4, 0)
        tlbHomeTask.Controls.Add(Me.TableLayoutPanel33, 6, 0)
        tlbHomeTask.Controls.Add(Me.TableLayoutPanel35, 2, 0)
        tlbHomeTask.Controls.Add(Me.TableLayoutPanel37, 1, 0)
        tlbHomeTask.Controls.Add(Me.TableLayoutPanel39, 0, 0)
        tlbHomeTask.Controls.Add(Me.TableLayoutPanel41, 7, 0)
        tlbHomeTask.Controls.Add(Me.TableLayoutPanel32, 3, 0)
        tlbHomeTask.Controls.Add(Me.TableLayoutPanel40, 5, 0)
        tlbHomeTask.Name = "tlbHomeTask"
        resources.ApplyResources(Me.TableLayoutPanel34, "TableLayoutPanel34")
        Me.TableLayoutPanel34.Controls.Add(Me.btnFollowThisWeek, 0, 2)
        Me.TableLayoutPanel34.Controls.Add(Me.btnFollowCustom, 0, 2)
        Me.TableLayoutPanel34.Controls.Add(Me.btnFollowToday, 0, 0)
        Me.TableLayoutPanel34.Controls.Add(Me.btnNextWeek, 1, 0)
        Me.TableLayoutPanel34.Controls.Add(Me.btnFollowTomorrow, 0, 1)
        Me.TableLayoutPanel34.Controls.Add(Me.btnFollowNoDate, 1, 1)
        Me.TableLayoutPanel34.Name = "TableLayoutPanel34"
        btnFollowThisWeek.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnFollowThisWeek, "btnFollowThisWeek")
        btnFollowThisWeek.Name = "btnFollowThisWeek"
        btnFollowThisWeek.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnFollowThisWeek.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFollowThisWeek.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFollowThisWeek.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(btnFollowThisWeek, resources.GetString("btnFollowThisWeek.ToolTip"))
        btnFollowThisWeek.Values.Image = My.Resources.Resources.FollowUpThisWeek13
        btnFollowThisWeek.Values.Text = resources.GetString("btnFollowThisWeek.Values.Text")
        btnFollowCustom.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnFollowCustom, "btnFollowCustom")
        btnFollowCustom.Name = "btnFollowCustom"
        btnFollowCustom.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnFollowCustom.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFollowCustom.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFollowCustom.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(btnFollowCustom, resources.GetString("btnFollowCustom.ToolTip"))
        btnFollowCustom.Values.Image = My.Resources.Resources.FollowUpCustom13
        btnFollowCustom.Values.Text = resources.GetString("btnFollowCustom.Values.Text")
        btnFollowToday.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnFollowToday, "btnFollowToday")
        btnFollowToday.Name = "btnFollowToday"
        btnFollowToday.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnFollowToday.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFollowToday.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFollowToday.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(btnFollowToday, resources.GetString("btnFollowToday.ToolTip"))
        btnFollowToday.Values.Image = My.Resources.Resources.FollowUpCustom13
        btnFollowToday.Values.Text = resources.GetString("btnFollowToday.Values.Text")
        btnNextWeek.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnNextWeek, "btnNextWeek")
        btnNextWeek.Name = "btnNextWeek"
        btnNextWeek.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnNextWeek.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnNextWeek.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnNextWeek.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(btnNextWeek, resources.GetString("btnNextWeek.ToolTip"))
        btnNextWeek.Values.Image = My.Resources.Resources.FollowUpNextWeek13
        btnNextWeek.Values.Text = resources.GetString("btnNextWeek.Values.Text")
        btnFollowTomorrow.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnFollowTomorrow, "btnFollowTomorrow")
        btnFollowTomorrow.Name = "btnFollowTomorrow"
        btnFollowTomorrow.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnFollowTomorrow.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFollowTomorrow.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFollowTomorrow.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(btnFollowTomorrow, resources.GetString("btnFollowTomorrow.ToolTip"))
        btnFollowTomorrow.Values.Image = My.Resources.Resources.FollowUpTommorrow13
        btnFollowTomorrow.Values.Text = resources.GetString("btnFollowTomorrow.Values.Text")
        btnFollowNoDate.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnFollowNoDate, "btnFollowNoDate")
        btnFollowNoDate.Name = "btnFollowNoDate"
        btnFollowNoDate.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnFollowNoDate.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFollowNoDate.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnFollowNoDate.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.tolTip.SetToolTip(btnFollowNoDate, resources.GetString("btnFollowNoDate.ToolTip"))
        btnFollowNoDate.Values.Image = My.Resources.Resources.FollowUpNoDate13
        btnFollowNoDate.Values.Text = resources.GetString("btnFollowNoDate.Values.Text")
        resources.ApplyResources(Me.TableLayoutPanel33, "TableLayoutPanel33")
        Me.TableLayoutPanel33.Controls.Add(Me.btnOneNoteTask, 1, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.btnMoveTask, 0, 0)
        Me.TableLayoutPanel33.Name = "TableLayoutPanel33"
        btnOneNoteTask.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        resources.ApplyResources(btnOneNoteTask, "btnOneNoteTask")
        btnOneNoteTask.Name = "btnOneNoteTask"
        btnOneNoteTask.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnOneNoteTask.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnOneNoteTask.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.5!)
        btnOneNoteTask.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnOneNoteTask, resources.GetString("btnOneNoteTask.ToolTip"))
        btnOneNoteTask.Values.Image = My.Resources.Resources.OneNote13
        btnOneNoteTask.Values.Text = resources.GetString("btnOneNoteTask.Values.Text")
        btnMoveTask.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        btnMoveTask.ContextMenuStrip = Me.cmsHomeTransfer
        resources.ApplyResources(btnMoveTask, "btnMoveTask")
        btnMoveTask.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        btnMoveTask.Name = "btnMoveTask"
        btnMoveTask.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnMoveTask.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnMoveTask.StateCommon.Content.Padding = New System.Windows.Forms.Padding(0)
        btnMoveTask.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnMoveTask.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.tolTip.SetToolTip(btnMoveTask, resources.GetString("btnMoveTask.ToolTip"))
        btnMoveTask.Values.Image = My.Resources.Resources.Move13
        btnMoveTask.Values.Text = resources.GetString("btnMoveTask.Values.Text")
        resources.ApplyResources(Me.TableLayoutPanel35, "TableLayoutPanel35")
        Me.TableLayoutPanel35.Controls.Add(Me.TableLayoutPanel36, 3, 0)
        Me.TableLayoutPanel35.Controls.Add(Me.btnReplayToAllTask, 1, 0)
        Me.TableLayoutPanel35.Controls.Add(Me.btnReplayTask, 0, 0)
        Me.TableLayoutPanel35.Controls.Add(Me.btnForwardTask, 2, 0)
        Me.TableLayoutPanel35.Name = "TableLayoutPanel35"
        resources.ApplyResources(Me.TableLayoutPanel36, "TableLayoutPanel36")
        Me.TableLayoutPanel36.Controls.Add(Me.btnMoreTask, 0, 1)
        Me.TableLayoutPanel36.Controls.Add(Me.btnMeetingTask, 0, 0)
        Me.TableLayoutPanel36.Name = "TableLayoutPanel36"
        btnMoreTask.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        btnMoreTask.ContextMenuStrip = Me.cmsHomeRespond
        resources.ApplyResources(btnMoreTask, "btnMoreTask")
        btnMoreTask.Name = "btnMoreTask"
        btnMoreTask.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        btnMoreTask.StateCommon.Content.LongText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
