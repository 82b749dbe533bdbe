<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColumns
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColumns))
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnMoveUp = New System.Windows.Forms.Button()
        Me.btnMoveDown = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnHide = New System.Windows.Forms.Button()
        Me.btnRest = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblSelectedCol = New System.Windows.Forms.Label()
        Me.lblPixls = New System.Windows.Forms.Label()
        Me.txtColsWidth = New System.Windows.Forms.TextBox()
        Me.chklCols = New System.Windows.Forms.CheckedListBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        resources.ApplyResources(Me.lblInfo, "lblInfo")
        Me.lblInfo.Name = "lblInfo"
        '
        'btnMoveUp
        '
        resources.ApplyResources(Me.btnMoveUp, "btnMoveUp")
        Me.btnMoveUp.Name = "btnMoveUp"
        '
        'btnMoveDown
        '
        resources.ApplyResources(Me.btnMoveDown, "btnMoveDown")
        Me.btnMoveDown.Name = "btnMoveDown"
        '
        'btnShow
        '
        resources.ApplyResources(Me.btnShow, "btnShow")
        Me.btnShow.Name = "btnShow"
        '
        'btnHide
        '
        resources.ApplyResources(Me.btnHide, "btnHide")
        Me.btnHide.Name = "btnHide"
        '
        'btnRest
        '
        resources.ApplyResources(Me.btnRest, "btnRest")
        Me.btnRest.Name = "btnRest"
        '
        'btnOk
        '
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.Name = "btnOk"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        '
        'lblSelectedCol
        '
        resources.ApplyResources(Me.lblSelectedCol, "lblSelectedCol")
        Me.lblSelectedCol.Name = "lblSelectedCol"
        '
        'lblPixls
        '
        resources.ApplyResources(Me.lblPixls, "lblPixls")
        Me.lblPixls.Name = "lblPixls"
        '
        'txtColsWidth
        '
        resources.ApplyResources(Me.txtColsWidth, "txtColsWidth")
        Me.txtColsWidth.Name = "txtColsWidth"
        '
        'chklCols
        '
        Me.chklCols.Items.AddRange(New Object() {resources.GetString("chklCols.Items"), resources.GetString("chklCols.Items1"), resources.GetString("chklCols.Items2"), resources.GetString("chklCols.Items3"), resources.GetString("chklCols.Items4"), resources.GetString("chklCols.Items5"), resources.GetString("chklCols.Items6"), resources.GetString("chklCols.Items7"), resources.GetString("chklCols.Items8"), resources.GetString("chklCols.Items9"), resources.GetString("chklCols.Items10")})
        resources.ApplyResources(Me.chklCols, "chklCols")
        Me.chklCols.Name = "chklCols"
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'frmColumns
        '
        Me.AcceptButton = Me.btnOk
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.chklCols)
        Me.Controls.Add(Me.txtColsWidth)
        Me.Controls.Add(Me.lblPixls)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnRest)
        Me.Controls.Add(Me.btnHide)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnMoveDown)
        Me.Controls.Add(Me.btnMoveUp)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblSelectedCol)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmColumns"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnHide As System.Windows.Forms.Button
    Friend WithEvents btnRest As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblSelectedCol As System.Windows.Forms.Label
    Friend WithEvents lblPixls As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chklCols As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtColsWidth As System.Windows.Forms.TextBox
End Class
