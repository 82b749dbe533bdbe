<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutlookOptions
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutlookOptions))
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnTrustCenter = New System.Windows.Forms.Button()
        Me.btnAddIns = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnQAccess = New System.Windows.Forms.Button()
        Me.btnCustom = New System.Windows.Forms.Button()
        Me.btnAdvanced = New System.Windows.Forms.Button()
        Me.btnLanguage = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnTasks = New System.Windows.Forms.Button()
        Me.btnPeople = New System.Windows.Forms.Button()
        Me.btnCalendar = New System.Windows.Forms.Button()
        Me.btnMail = New System.Windows.Forms.Button()
        Me.btnGeneral = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tlpControls = New System.Windows.Forms.TableLayoutPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnEditOtions = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.btnSpelling = New System.Windows.Forms.Button()
        Me.btnSignature = New System.Windows.Forms.Button()
        Me.btnStationary = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnReadingPane = New System.Windows.Forms.Button()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.tlpMain.SuspendLayout()
        Me.tlpButtons.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tlpControls.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.AccessibleDescription = Nothing
        Me.tlpMain.AccessibleName = Nothing
        resources.ApplyResources(Me.tlpMain, "tlpMain")
        Me.tlpMain.BackgroundImage = Nothing
        Me.tlpMain.Controls.Add(Me.tlpButtons, 1, 1)
        Me.tlpMain.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.tlpMain.Controls.Add(Me.tlpControls, 1, 0)
        Me.tlpMain.Font = Nothing
        Me.tlpMain.Name = "tlpMain"
        '
        'tlpButtons
        '
        Me.tlpButtons.AccessibleDescription = Nothing
        Me.tlpButtons.AccessibleName = Nothing
        resources.ApplyResources(Me.tlpButtons, "tlpButtons")
        Me.tlpButtons.BackgroundImage = Nothing
        Me.tlpButtons.Controls.Add(Me.btnCancel, 1, 0)
        Me.tlpButtons.Controls.Add(Me.btnOk, 0, 0)
        Me.tlpButtons.Font = Nothing
        Me.tlpButtons.Name = "tlpButtons"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = Nothing
        Me.btnCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackgroundImage = Nothing
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = Nothing
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.AccessibleDescription = Nothing
        Me.btnOk.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.BackgroundImage = Nothing
        Me.btnOk.Font = Nothing
        Me.btnOk.Name = "btnOk"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AccessibleDescription = Nothing
        Me.TableLayoutPanel1.AccessibleName = Nothing
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackgroundImage = Nothing
        Me.TableLayoutPanel1.Controls.Add(Me.btnTrustCenter, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.btnAddIns, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.btnQAccess, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCustom, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.btnAdvanced, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnLanguage, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSearch, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnTasks, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnPeople, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCalendar, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMail, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGeneral, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 8)
        Me.TableLayoutPanel1.Font = Nothing
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'btnTrustCenter
        '
        Me.btnTrustCenter.AccessibleDescription = Nothing
        Me.btnTrustCenter.AccessibleName = Nothing
        resources.ApplyResources(Me.btnTrustCenter, "btnTrustCenter")
        Me.btnTrustCenter.BackgroundImage = Nothing
        Me.btnTrustCenter.FlatAppearance.BorderSize = 0
        Me.btnTrustCenter.Font = Nothing
        Me.btnTrustCenter.Name = "btnTrustCenter"
        Me.btnTrustCenter.UseVisualStyleBackColor = True
        '
        'btnAddIns
        '
        Me.btnAddIns.AccessibleDescription = Nothing
        Me.btnAddIns.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAddIns, "btnAddIns")
        Me.btnAddIns.BackgroundImage = Nothing
        Me.btnAddIns.FlatAppearance.BorderSize = 0
        Me.btnAddIns.Font = Nothing
        Me.btnAddIns.Name = "btnAddIns"
        Me.btnAddIns.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Font = Nothing
        Me.Label2.Image = My.Resources.Resources.Line1
        Me.Label2.Name = "Label2"
        '
        'btnQAccess
        '
        Me.btnQAccess.AccessibleDescription = Nothing
        Me.btnQAccess.AccessibleName = Nothing
        resources.ApplyResources(Me.btnQAccess, "btnQAccess")
        Me.btnQAccess.BackgroundImage = Nothing
        Me.btnQAccess.FlatAppearance.BorderSize = 0
        Me.btnQAccess.Font = Nothing
        Me.btnQAccess.Name = "btnQAccess"
        Me.btnQAccess.UseVisualStyleBackColor = True
        '
        'btnCustom
        '
        Me.btnCustom.AccessibleDescription = Nothing
        Me.btnCustom.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCustom, "btnCustom")
        Me.btnCustom.BackgroundImage = Nothing
        Me.btnCustom.FlatAppearance.BorderSize = 0
        Me.btnCustom.Font = Nothing
        Me.btnCustom.Name = "btnCustom"
        Me.btnCustom.UseVisualStyleBackColor = True
        '
        'btnAdvanced
        '
        Me.btnAdvanced.AccessibleDescription = Nothing
        Me.btnAdvanced.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAdvanced, "btnAdvanced")
        Me.btnAdvanced.BackgroundImage = Nothing
        Me.btnAdvanced.FlatAppearance.BorderSize = 0
        Me.btnAdvanced.Font = Nothing
        Me.btnAdvanced.Name = "btnAdvanced"
        Me.btnAdvanced.UseVisualStyleBackColor = True
        '
        'btnLanguage
        '
        Me.btnLanguage.AccessibleDescription = Nothing
        Me.btnLanguage.AccessibleName = Nothing
        resources.ApplyResources(Me.btnLanguage, "btnLanguage")
        Me.btnLanguage.BackgroundImage = Nothing
        Me.btnLanguage.FlatAppearance.BorderSize = 0
        Me.btnLanguage.Font = Nothing
        Me.btnLanguage.Name = "btnLanguage"
        Me.btnLanguage.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleDescription = Nothing
        Me.btnSearch.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSearch, "btnSearch")
        Me.btnSearch.BackgroundImage = Nothing
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.Font = Nothing
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnTasks
        '
        Me.btnTasks.AccessibleDescription = Nothing
        Me.btnTasks.AccessibleName = Nothing
        resources.ApplyResources(Me.btnTasks, "btnTasks")
        Me.btnTasks.BackgroundImage = Nothing
        Me.btnTasks.FlatAppearance.BorderSize = 0
        Me.btnTasks.Font = Nothing
        Me.btnTasks.Name = "btnTasks"
        Me.btnTasks.UseVisualStyleBackColor = True
        '
        'btnPeople
        '
        Me.btnPeople.AccessibleDescription = Nothing
        Me.btnPeople.AccessibleName = Nothing
        resources.ApplyResources(Me.btnPeople, "btnPeople")
        Me.btnPeople.BackgroundImage = Nothing
        Me.btnPeople.FlatAppearance.BorderSize = 0
        Me.btnPeople.Font = Nothing
        Me.btnPeople.Name = "btnPeople"
        Me.btnPeople.UseVisualStyleBackColor = True
        '
        'btnCalendar
        '
        Me.btnCalendar.AccessibleDescription = Nothing
        Me.btnCalendar.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCalendar, "btnCalendar")
        Me.btnCalendar.BackgroundImage = Nothing
        Me.btnCalendar.FlatAppearance.BorderSize = 0
        Me.btnCalendar.Font = Nothing
        Me.btnCalendar.Name = "btnCalendar"
        Me.btnCalendar.UseVisualStyleBackColor = True
        '
        'btnMail
        '
        Me.btnMail.AccessibleDescription = Nothing
        Me.btnMail.AccessibleName = Nothing
        resources.ApplyResources(Me.btnMail, "btnMail")
        Me.btnMail.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btnMail.BackgroundImage = Nothing
        Me.btnMail.FlatAppearance.BorderSize = 0
        Me.btnMail.Font = Nothing
        Me.btnMail.Name = "btnMail"
        Me.btnMail.UseVisualStyleBackColor = False
        '
        'btnGeneral
        '
        Me.btnGeneral.AccessibleDescription = Nothing
        Me.btnGeneral.AccessibleName = Nothing
        resources.ApplyResources(Me.btnGeneral, "btnGeneral")
        Me.btnGeneral.BackgroundImage = Nothing
        Me.btnGeneral.FlatAppearance.BorderSize = 0
        Me.btnGeneral.Font = Nothing
        Me.btnGeneral.Name = "btnGeneral"
        Me.btnGeneral.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Image = My.Resources.Resources.Line1
        Me.Label1.Name = "Label1"
        '
        'tlpControls
        '
        Me.tlpControls.AccessibleDescription = Nothing
        Me.tlpControls.AccessibleName = Nothing
        resources.ApplyResources(Me.tlpControls, "tlpControls")
        Me.tlpControls.BackgroundImage = Nothing
        Me.tlpControls.Controls.Add(Me.Label14, 0, 11)
        Me.tlpControls.Controls.Add(Me.Label13, 0, 10)
        Me.tlpControls.Controls.Add(Me.Label10, 0, 7)
        Me.tlpControls.Controls.Add(Me.Label9, 0, 6)
        Me.tlpControls.Controls.Add(Me.Label7, 0, 4)
        Me.tlpControls.Controls.Add(Me.Label3, 0, 0)
        Me.tlpControls.Controls.Add(Me.Label4, 0, 1)
        Me.tlpControls.Controls.Add(Me.Label5, 0, 2)
        Me.tlpControls.Controls.Add(Me.btnEditOtions, 2, 2)
        Me.tlpControls.Controls.Add(Me.Label6, 0, 3)
        Me.tlpControls.Controls.Add(Me.ComboBox1, 1, 3)
        Me.tlpControls.Controls.Add(Me.TableLayoutPanel2, 0, 5)
        Me.tlpControls.Controls.Add(Me.btnSpelling, 2, 5)
        Me.tlpControls.Controls.Add(Me.btnSignature, 2, 6)
        Me.tlpControls.Controls.Add(Me.btnStationary, 2, 7)
        Me.tlpControls.Controls.Add(Me.Label11, 0, 8)
        Me.tlpControls.Controls.Add(Me.Label12, 0, 9)
        Me.tlpControls.Controls.Add(Me.btnReadingPane, 2, 9)
        Me.tlpControls.Controls.Add(Me.CheckBox3, 0, 12)
        Me.tlpControls.Controls.Add(Me.CheckBox4, 0, 13)
        Me.tlpControls.Controls.Add(Me.CheckBox5, 0, 14)
        Me.tlpControls.Controls.Add(Me.CheckBox6, 0, 15)
        Me.tlpControls.Controls.Add(Me.CheckBox7, 0, 16)
        Me.tlpControls.Font = Nothing
        Me.tlpControls.Name = "tlpControls"
        '
        'Label14
        '
        Me.Label14.AccessibleDescription = Nothing
        Me.Label14.AccessibleName = Nothing
        resources.ApplyResources(Me.Label14, "Label14")
        Me.tlpControls.SetColumnSpan(Me.Label14, 2)
        Me.Label14.Font = Nothing
        Me.Label14.Image = My.Resources.Resources.outlook_options_mesarr
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = Nothing
        Me.Label13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.tlpControls.SetColumnSpan(Me.Label13, 3)
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label13.Name = "Label13"
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.tlpControls.SetColumnSpan(Me.Label10, 2)
        Me.Label10.Font = Nothing
        Me.Label10.Image = My.Resources.Resources.oulook_options_Stationery
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.tlpControls.SetColumnSpan(Me.Label9, 2)
        Me.Label9.Font = Nothing
        Me.Label9.Image = My.Resources.Resources.Message_Signature13
        Me.Label9.Name = "Label9"
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.tlpControls.SetColumnSpan(Me.Label7, 3)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Name = "Label7"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.tlpControls.SetColumnSpan(Me.Label3, 3)
        Me.Label3.Image = My.Resources.Resources.Read_UnRead13
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.tlpControls.SetColumnSpan(Me.Label4, 3)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.tlpControls.SetColumnSpan(Me.Label5, 2)
        Me.Label5.Font = Nothing
        Me.Label5.Image = My.Resources.Resources.outlook_options_Editing
        Me.Label5.Name = "Label5"
        '
        'btnEditOtions
        '
        Me.btnEditOtions.AccessibleDescription = Nothing
        Me.btnEditOtions.AccessibleName = Nothing
        resources.ApplyResources(Me.btnEditOtions, "btnEditOtions")
        Me.btnEditOtions.BackgroundImage = Nothing
        Me.btnEditOtions.Font = Nothing
        Me.btnEditOtions.Name = "btnEditOtions"
        Me.btnEditOtions.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Font = Nothing
        Me.Label6.Name = "Label6"
        '
        'ComboBox1
        '
        Me.ComboBox1.AccessibleDescription = Nothing
        Me.ComboBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.BackgroundImage = Nothing
        Me.ComboBox1.Font = Nothing
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AccessibleDescription = Nothing
        Me.TableLayoutPanel2.AccessibleName = Nothing
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.BackgroundImage = Nothing
        Me.tlpControls.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBox1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBox2, 1, 1)
        Me.TableLayoutPanel2.Font = Nothing
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = Nothing
        Me.Label8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Font = Nothing
        Me.Label8.Image = My.Resources.Resources.outlook_Option_abc
        Me.Label8.Name = "Label8"
        Me.TableLayoutPanel2.SetRowSpan(Me.Label8, 2)
        '
        'CheckBox1
        '
        Me.CheckBox1.AccessibleDescription = Nothing
        Me.CheckBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.BackgroundImage = Nothing
        Me.CheckBox1.Font = Nothing
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AccessibleDescription = Nothing
        Me.CheckBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.BackgroundImage = Nothing
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = Nothing
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'btnSpelling
        '
        Me.btnSpelling.AccessibleDescription = Nothing
        Me.btnSpelling.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSpelling, "btnSpelling")
        Me.btnSpelling.BackgroundImage = Nothing
        Me.btnSpelling.Font = Nothing
        Me.btnSpelling.Name = "btnSpelling"
        Me.btnSpelling.UseVisualStyleBackColor = True
        '
        'btnSignature
        '
        Me.btnSignature.AccessibleDescription = Nothing
        Me.btnSignature.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSignature, "btnSignature")
        Me.btnSignature.BackgroundImage = Nothing
        Me.btnSignature.Font = Nothing
        Me.btnSignature.Name = "btnSignature"
        Me.btnSignature.UseVisualStyleBackColor = True
        '
        'btnStationary
        '
        Me.btnStationary.AccessibleDescription = Nothing
        Me.btnStationary.AccessibleName = Nothing
        resources.ApplyResources(Me.btnStationary, "btnStationary")
        Me.btnStationary.BackgroundImage = Nothing
        Me.btnStationary.Font = Nothing
        Me.btnStationary.Name = "btnStationary"
        Me.btnStationary.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = Nothing
        Me.Label11.AccessibleName = Nothing
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.tlpControls.SetColumnSpan(Me.Label11, 3)
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = Nothing
        Me.Label12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label12, "Label12")
        Me.tlpControls.SetColumnSpan(Me.Label12, 2)
        Me.Label12.Font = Nothing
        Me.Label12.Image = My.Resources.Resources.ReadingPane13
        Me.Label12.Name = "Label12"
        '
        'btnReadingPane
        '
        Me.btnReadingPane.AccessibleDescription = Nothing
        Me.btnReadingPane.AccessibleName = Nothing
        resources.ApplyResources(Me.btnReadingPane, "btnReadingPane")
        Me.btnReadingPane.BackgroundImage = Nothing
        Me.btnReadingPane.Font = Nothing
        Me.btnReadingPane.Name = "btnReadingPane"
        Me.btnReadingPane.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AccessibleDescription = Nothing
        Me.CheckBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.BackgroundImage = Nothing
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Font = Nothing
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AccessibleDescription = Nothing
        Me.CheckBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.BackgroundImage = Nothing
        Me.CheckBox4.Font = Nothing
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AccessibleDescription = Nothing
        Me.CheckBox5.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox5, "CheckBox5")
        Me.CheckBox5.BackgroundImage = Nothing
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Font = Nothing
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AccessibleDescription = Nothing
        Me.CheckBox6.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox6, "CheckBox6")
        Me.CheckBox6.BackgroundImage = Nothing
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Font = Nothing
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AccessibleDescription = Nothing
        Me.CheckBox7.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox7, "CheckBox7")
        Me.CheckBox7.BackgroundImage = Nothing
        Me.tlpControls.SetColumnSpan(Me.CheckBox7, 2)
        Me.CheckBox7.Font = Nothing
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'frmOutlookOptions
        '
        Me.AcceptButton = Me.btnOk
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.tlpMain)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOutlookOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.tlpMain.ResumeLayout(False)
        Me.tlpButtons.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tlpControls.ResumeLayout(False)
        Me.tlpControls.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnGeneral As System.Windows.Forms.Button
    Friend WithEvents btnMail As System.Windows.Forms.Button
    Friend WithEvents btnTrustCenter As System.Windows.Forms.Button
    Friend WithEvents btnAddIns As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnQAccess As System.Windows.Forms.Button
    Friend WithEvents btnCustom As System.Windows.Forms.Button
    Friend WithEvents btnAdvanced As System.Windows.Forms.Button
    Friend WithEvents btnLanguage As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnTasks As System.Windows.Forms.Button
    Friend WithEvents btnPeople As System.Windows.Forms.Button
    Friend WithEvents btnCalendar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tlpControls As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnEditOtions As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnSpelling As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnSignature As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnStationary As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnReadingPane As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
End Class
