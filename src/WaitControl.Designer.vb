<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaitControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblWait = New System.Windows.Forms.Label()
        Me.prgWait = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'lblWait
        '
        Me.lblWait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWait.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblWait.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Text = "Please wait..."
        Me.lblWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prgWait
        '
        Me.prgWait.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.prgWait.Name = "prgWait"
        Me.prgWait.Size = New System.Drawing.Size(400, 20)
        Me.prgWait.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'WaitControl
        '
        Me.Controls.Add(Me.lblWait)
        Me.Controls.Add(Me.prgWait)
        Me.Name = "WaitControl"
        Me.Size = New System.Drawing.Size(400, 300)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblWait As System.Windows.Forms.Label
    Friend WithEvents prgWait As System.Windows.Forms.ProgressBar
End Class
