<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListOutlookFolders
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListOutlookFolders))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtFolderName = New System.Windows.Forms.TextBox()
        Me.treeViewMailFolders = New System.Windows.Forms.TreeView()
        Me.imgFolders = New System.Windows.Forms.ImageList(Me.components)
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.imageListSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.imagelist_tree = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.txtFolderName)
        Me.GroupBox1.Controls.Add(Me.btnOK)
        Me.GroupBox1.Controls.Add(Me.btnNew)
        Me.GroupBox1.Controls.Add(Me.treeViewMailFolders)
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtFolderName
        '
        Me.txtFolderName.AccessibleDescription = Nothing
        Me.txtFolderName.AccessibleName = Nothing
        resources.ApplyResources(Me.txtFolderName, "txtFolderName")
        Me.txtFolderName.BackColor = System.Drawing.Color.White
        Me.txtFolderName.BackgroundImage = Nothing
        Me.txtFolderName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolderName.Font = Nothing
        Me.txtFolderName.Name = "txtFolderName"
        '
        'treeViewMailFolders
        '
        Me.treeViewMailFolders.AccessibleDescription = Nothing
        Me.treeViewMailFolders.AccessibleName = Nothing
        Me.treeViewMailFolders.AllowDrop = True
        resources.ApplyResources(Me.treeViewMailFolders, "treeViewMailFolders")
        Me.treeViewMailFolders.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.treeViewMailFolders.BackgroundImage = Nothing
        Me.treeViewMailFolders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeViewMailFolders.Font = Nothing
        Me.treeViewMailFolders.HideSelection = False
        Me.treeViewMailFolders.ImageList = Me.imgFolders
        Me.treeViewMailFolders.Name = "treeViewMailFolders"
        Me.treeViewMailFolders.Nodes.AddRange(New System.Windows.Forms.TreeNode() {CType(resources.GetObject("treeViewMailFolders.Nodes"), System.Windows.Forms.TreeNode), CType(resources.GetObject("treeViewMailFolders.Nodes1"), System.Windows.Forms.TreeNode), CType(resources.GetObject("treeViewMailFolders.Nodes2"), System.Windows.Forms.TreeNode), CType(resources.GetObject("treeViewMailFolders.Nodes3"), System.Windows.Forms.TreeNode), CType(resources.GetObject("treeViewMailFolders.Nodes4"), System.Windows.Forms.TreeNode), CType(resources.GetObject("treeViewMailFolders.Nodes5"), System.Windows.Forms.TreeNode)})
        Me.treeViewMailFolders.ShowLines = False
        Me.treeViewMailFolders.ShowPlusMinus = False
        Me.treeViewMailFolders.ShowRootLines = False
        '
        'imgFolders
        '
        Me.imgFolders.ImageStream = CType(resources.GetObject("imgFolders.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFolders.TransparentColor = System.Drawing.Color.Transparent
        Me.imgFolders.Images.SetKeyName(0, "Folders_PublicFolders.png")
        Me.imgFolders.Images.SetKeyName(1, "Folders_NewFolder13.png")
        Me.imgFolders.Images.SetKeyName(2, "Folders_Inbox13.png")
        Me.imgFolders.Images.SetKeyName(3, "Folders_OutBox13.png")
        Me.imgFolders.Images.SetKeyName(4, "Folders_SentItems13.png")
        Me.imgFolders.Images.SetKeyName(5, "Folders_DeletedItems13.png")
        Me.imgFolders.Images.SetKeyName(6, "Folders_Draft13.png")
        Me.imgFolders.Images.SetKeyName(7, "Folders_Junk13.png")
        Me.imgFolders.Images.SetKeyName(8, "Contact13.png")
        '
        'btnNew
        '
        Me.btnNew.AccessibleDescription = Nothing
        Me.btnNew.AccessibleName = Nothing
        resources.ApplyResources(Me.btnNew, "btnNew")
        Me.btnNew.BackgroundImage = Nothing
        Me.btnNew.Font = Nothing
        Me.btnNew.Name = "btnNew"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = Nothing
        Me.btnCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackgroundImage = Nothing
        Me.btnCancel.Font = Nothing
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = Nothing
        Me.btnOK.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = Nothing
        Me.btnOK.Font = Nothing
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'imageListSmall
        '
        Me.imageListSmall.ImageStream = CType(resources.GetObject("imageListSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageListSmall.TransparentColor = System.Drawing.Color.Magenta
        Me.imageListSmall.Images.SetKeyName(0, "outlook_Mail_Outlook.png")
        Me.imageListSmall.Images.SetKeyName(1, "outlook_Mail_LocalFolders.png")
        Me.imageListSmall.Images.SetKeyName(2, "outlook_Mail_Inbox.png")
        Me.imageListSmall.Images.SetKeyName(3, "outlook_Mail_OutBox.png")
        Me.imageListSmall.Images.SetKeyName(4, "outlook_Mail_SendItems.png")
        Me.imageListSmall.Images.SetKeyName(5, "outlook_Mail_DeletedItems.png")
        Me.imageListSmall.Images.SetKeyName(6, "outlook_Mail_Drafts.png")
        Me.imageListSmall.Images.SetKeyName(7, "outlook_Mail_Junk.png")
        Me.imageListSmall.Images.SetKeyName(8, "outlook_Mail_SearchFolders.png")
        Me.imageListSmall.Images.SetKeyName(9, "VSFolder_closed.bmp")
        Me.imageListSmall.Images.SetKeyName(10, "OpendedClosed.bmp")
        Me.imageListSmall.Images.SetKeyName(11, "eps_openHS.png")
        '
        'imagelist_tree
        '
        Me.imagelist_tree.ImageStream = CType(resources.GetObject("imagelist_tree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imagelist_tree.TransparentColor = System.Drawing.Color.Transparent
        Me.imagelist_tree.Images.SetKeyName(0, "")
        Me.imagelist_tree.Images.SetKeyName(1, "")
        Me.imagelist_tree.Images.SetKeyName(2, "")
        Me.imagelist_tree.Images.SetKeyName(3, "")
        Me.imagelist_tree.Images.SetKeyName(4, "")
        Me.imagelist_tree.Images.SetKeyName(5, "")
        Me.imagelist_tree.Images.SetKeyName(6, "")
        Me.imagelist_tree.Images.SetKeyName(7, "")
        Me.imagelist_tree.Images.SetKeyName(8, "")
        Me.imagelist_tree.Images.SetKeyName(9, "")
        Me.imagelist_tree.Images.SetKeyName(10, "")
        Me.imagelist_tree.Images.SetKeyName(11, "")
        Me.imagelist_tree.Images.SetKeyName(12, "")
        '
        'frmListOutlookFolders
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = Nothing
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmListOutlookFolders"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents treeViewMailFolders As System.Windows.Forms.TreeView
    Friend WithEvents txtFolderName As System.Windows.Forms.TextBox
    Private WithEvents imageListSmall As System.Windows.Forms.ImageList
    Friend WithEvents imgFolders As System.Windows.Forms.ImageList
    Friend WithEvents imagelist_tree As System.Windows.Forms.ImageList
End Class
