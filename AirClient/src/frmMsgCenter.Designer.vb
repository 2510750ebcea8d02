<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgCenter
    Inherits quameVik.Components.tbBaseGuiForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlPushTitle = New System.Windows.Forms.Panel
        Me.lblModeName = New System.Windows.Forms.Label
        Me.lblUnread = New System.Windows.Forms.Label
        Me.pnlContent = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'pnlPushTitle
        '
        Me.pnlPushTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPushTitle.Height = 28
        Me.pnlPushTitle.Name = "pnlPushTitle"
        Me.pnlPushTitle.Visible = False
        '
        'lblModeName
        '
        Me.lblModeName.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblModeName.Height = 30
        Me.lblModeName.Name = "lblModeName"
        '
        'lblUnread
        '
        Me.lblUnread.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUnread.Height = 20
        Me.lblUnread.Name = "lblUnread"
        '
        'pnlContent
        '
        Me.pnlContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContent.Name = "pnlContent"
        '
        'frmMsgCenter
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.pnlContent)
        Me.Controls.Add(Me.lblUnread)
        Me.Controls.Add(Me.lblModeName)
        Me.Controls.Add(Me.pnlPushTitle)
        Me.Name = "frmMsgCenter"
        Me.Padding = New System.Windows.Forms.Padding(0, 30, 0, 0)
        Me.Text = "Notifications"
        Me.TitleHeight = 30.0!
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlPushTitle As System.Windows.Forms.Panel
    Friend WithEvents lblModeName As System.Windows.Forms.Label
    Friend WithEvents lblUnread As System.Windows.Forms.Label
    Friend WithEvents pnlContent As System.Windows.Forms.Panel
End Class
