''' <summary>
''' A page of the File tab (backstage) of the Outlook windows: a title and a column of entries,
''' each a heading with a line of description, in the candidate's language.
''' </summary>
Public Class OutlookBackstagePage
    Inherits UserControl

    Protected Sub New(ByVal strTitleAr As String, ByVal strTitleEn As String, ByVal arrEntries As String(,))
        Dim bolArabic As Boolean = objGlobalCandidate Is Nothing OrElse objGlobalCandidate.CAN_Language = Language.Arabic
        Me.Dock = DockStyle.Fill
        Me.BackColor = Color.White
        Me.RightToLeft = If(bolArabic, RightToLeft.Yes, RightToLeft.No)
        Dim tlpPage As New TableLayoutPanel
        tlpPage.Dock = DockStyle.Fill
        tlpPage.ColumnCount = 1
        tlpPage.AutoScroll = True
        tlpPage.Padding = New Padding(30, 20, 30, 20)
        Dim lblTitle As New Label
        lblTitle.Text = If(bolArabic, strTitleAr, strTitleEn)
        lblTitle.AutoSize = True
        lblTitle.UseMnemonic = False
        lblTitle.Font = New Font("Segoe UI Light", 24)
        lblTitle.ForeColor = Color.FromArgb(0, 114, 198)
        lblTitle.Margin = New Padding(0, 0, 0, 20)
        tlpPage.Controls.Add(lblTitle)
        ' Each entry is a row of four strings: Arabic heading, Arabic text, English heading, English text.
        For i = 0 To arrEntries.GetLength(0) - 1
            Dim lblHeading As New Label
            lblHeading.Text = arrEntries(i, If(bolArabic, 0, 2))
            lblHeading.AutoSize = True
            lblHeading.Font = New Font("Segoe UI", 12, FontStyle.Bold)
            lblHeading.Margin = New Padding(0, 10, 0, 2)
            tlpPage.Controls.Add(lblHeading)
            Dim lblEntry As New Label
            lblEntry.Text = arrEntries(i, If(bolArabic, 1, 3))
            lblEntry.AutoSize = True
            lblEntry.Font = New Font("Segoe UI", 9)
            lblEntry.ForeColor = Color.DimGray
            lblEntry.MaximumSize = New Size(600, 0)
            tlpPage.Controls.Add(lblEntry)
        Next
        Me.Controls.Add(tlpPage)
    End Sub
End Class

''' <summary>The Info page of the main window's File tab.</summary>
Public Class UserControlInfo
    Inherits OutlookBackstagePage
    Public Sub New()
        MyBase.New("معلومات الحساب", "Account Information", {
            {"إعدادات الحساب", "تغيير الإعدادات لهذا الحساب أو إعداد المزيد من الاتصالات.", "Account Settings", "Change settings for this account or set up more connections."},
            {"الردود التلقائية", "استخدم الردود التلقائية لإعلام الآخرين بأنك خارج المكتب.", "Automatic Replies", "Use automatic replies to notify others that you are out of office."},
            {"تنظيف علبة البريد", "إدارة حجم علبة البريد عن طريق إفراغ العناصر المحذوفة والأرشفة.", "Mailbox Cleanup", "Manage the size of your mailbox by emptying Deleted Items and archiving."},
            {"القواعد والتنبيهات", "استخدم القواعد والتنبيهات لتنظيم رسائل البريد الإلكتروني الواردة.", "Rules and Alerts", "Use Rules and Alerts to help organize your incoming e-mail messages."}})
    End Sub
End Class

''' <summary>The Info page of the File tab of the message, contact and group editors.</summary>
Public Class UserControlInfo_SubForm
    Inherits OutlookBackstagePage
    Public Sub New()
        MyBase.New("معلومات", "Info", {
            {"نقل إلى مجلد", "نقل هذا العنصر أو نسخه إلى مجلد آخر.", "Move to Folder", "Move or copy this item to another folder."},
            {"الخصائص", "عرض إعدادات هذا العنصر وتغييرها.", "Properties", "View and change the settings of this item."}})
    End Sub
End Class

''' <summary>The Open page of the main window's File tab.</summary>
Public Class UserControlOpen
    Inherits OutlookBackstagePage
    Public Sub New()
        MyBase.New("فتح وتصدير", "Open & Export", {
            {"فتح التقويم", "فتح ملف تقويم في Outlook.", "Open Calendar", "Open a calendar file in Outlook."},
            {"فتح ملف بيانات Outlook", "فتح ملف بيانات Outlook.", "Open Outlook Data File", "Open an Outlook data file."},
            {"استيراد/تصدير", "استيراد أو تصدير الملفات والإعدادات.", "Import/Export", "Import or export files and settings."}})
    End Sub
End Class

''' <summary>The Help page of the main window's File tab.</summary>
Public Class UserControlInstructions
    Inherits OutlookBackstagePage
    Public Sub New()
        MyBase.New("تعليمات", "Help", {
            {"دعم", "تعليمات Microsoft Office: الحصول على المساعدة في استخدام Outlook.", "Support", "Microsoft Office Help: get help using Outlook."},
            {"أدوات العمل مع Office", "الخيارات: تخصيص اللغة والعرض وإعدادات أخرى.", "Tools for Working With Office", "Options: customize language, display and other settings."}})
    End Sub
End Class

''' <summary>The Help page of the File tab of the message and contact editors.</summary>
Public Class UserControlInstructions_SubForm
    Inherits OutlookBackstagePage
    Public Sub New()
        MyBase.New("تعليمات", "Help", {
            {"دعم", "تعليمات Microsoft Office: الحصول على المساعدة في استخدام Outlook.", "Support", "Microsoft Office Help: get help using Outlook."}})
    End Sub
End Class
