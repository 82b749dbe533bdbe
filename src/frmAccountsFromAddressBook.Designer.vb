<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountsFromAddressBook
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tbcDirectoryService As System.Windows.Forms.TabControl
    Friend WithEvents tpDirectoryService As System.Windows.Forms.TabPage
    Friend WithEvents lstDirectoryService As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblSpInternetAccounts As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnSetOrder As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnSetDefualt As System.Windows.Forms.Button
    Friend WithEvents btnPropertis As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents imglInternetAccounts As System.Windows.Forms.ImageList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountsFromAddressBook))
        Me.tbcDirectoryService = New System.Windows.Forms.TabControl()
        Me.tpDirectoryService = New System.Windows.Forms.TabPage()
        Me.lstDirectoryService = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imglInternetAccounts = New System.Windows.Forms.ImageList(Me.components)
        Me.lblSpInternetAccounts = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnSetOrder = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnSetDefualt = New System.Windows.Forms.Button()
        Me.btnPropertis = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.tbcDirectoryService.SuspendLayout()
        Me.tpDirectoryService.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbcDirectoryService
        '
        Me.tbcDirectoryService.Controls.Add(Me.tpDirectoryService)
        resources.ApplyResources(Me.tbcDirectoryService, "tbcDirectoryService")
        Me.tbcDirectoryService.Name = "tbcDirectoryService"
        Me.tbcDirectoryService.SelectedIndex = 0
        '
        'tpDirectoryService
        '
        Me.tpDirectoryService.Controls.Add(Me.lstDirectoryService)
        resources.ApplyResources(Me.tpDirectoryService, "tpDirectoryService")
        Me.tpDirectoryService.Name = "tpDirectoryService"
        '
        'lstDirectoryService
        '
        Me.lstDirectoryService.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstDirectoryService.Items.AddRange(New System.Windows.Forms.ListViewItem() {CType(resources.GetObject("lstDirectoryService.Items"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("lstDirectoryService.Items1"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("lstDirectoryService.Items2"), System.Windows.Forms.ListViewItem), CType(resources.GetObject("lstDirectoryService.Items3"), System.Windows.Forms.ListViewItem)})
        Me.lstDirectoryService.LargeImageList = Me.imglInternetAccounts
        resources.ApplyResources(Me.lstDirectoryService, "lstDirectoryService")
        Me.lstDirectoryService.Name = "lstDirectoryService"
        Me.lstDirectoryService.SmallImageList = Me.imglInternetAccounts
        Me.lstDirectoryService.UseCompatibleStateImageBehavior = False
        Me.lstDirectoryService.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'imglInternetAccounts
        '
        Me.imglInternetAccounts.ImageStream = CType(resources.GetObject("imglInternetAccounts.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglInternetAccounts.TransparentColor = System.Drawing.Color.Transparent
        Me.imglInternetAccounts.Images.SetKeyName(0, "")
        '
        'lblSpInternetAccounts
        '
        Me.lblSpInternetAccounts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblSpInternetAccounts, "lblSpInternetAccounts")
        Me.lblSpInternetAccounts.Name = "lblSpInternetAccounts"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.Name = "btnClose"
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        '
        'btnSetOrder
        '
        resources.ApplyResources(Me.btnSetOrder, "btnSetOrder")
        Me.btnSetOrder.Name = "btnSetOrder"
        '
        'btnExport
        '
        resources.ApplyResources(Me.btnExport, "btnExport")
        Me.btnExport.Name = "btnExport"
        '
        'btnImport
        '
        resources.ApplyResources(Me.btnImport, "btnImport")
        Me.btnImport.Name = "btnImport"
        '
        'btnSetDefualt
        '
        resources.ApplyResources(Me.btnSetDefualt, "btnSetDefualt")
        Me.btnSetDefualt.Name = "btnSetDefualt"
        '
        'btnPropertis
        '
        resources.ApplyResources(Me.btnPropertis, "btnPropertis")
        Me.btnPropertis.Name = "btnPropertis"
        '
        'btnRemove
        '
        resources.ApplyResources(Me.btnRemove, "btnRemove")
        Me.btnRemove.Name = "btnRemove"
        '
        'frmAccountsFromAddressBook
        '
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnSetOrder)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnSetDefualt)
        Me.Controls.Add(Me.btnPropertis)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.tbcDirectoryService)
        Me.Controls.Add(Me.lblSpInternetAccounts)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccountsFromAddressBook"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.tbcDirectoryService.ResumeLayout(False)
        Me.tpDirectoryService.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
