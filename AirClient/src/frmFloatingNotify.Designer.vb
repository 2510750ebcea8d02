<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFloatingNotify
    Inherits AirClient.frmAirBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlNoNotify = New quameVik.Components.tbPanel()
        Me.pnlNotify = New quameVik.Components.tbPanel()
        Me.igPnlMain = New quameVik.Components.tbPanel()
        Me.igPnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'igPnlMain
        '
        Me.igPnlMain.Controls.Add(Me.pnlNotify)
        Me.igPnlMain.Controls.Add(Me.pnlNoNotify)
        Me.igPnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.igPnlMain.Name = "igPnlMain"
        Me.igPnlMain.Size = New System.Drawing.Size(287, 534)
        '
        'pnlNoNotify
        '
        Me.pnlNoNotify.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNoNotify.Location = New System.Drawing.Point(0, 0)
        Me.pnlNoNotify.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlNoNotify.Name = "pnlNoNotify"
        Me.pnlNoNotify.Size = New System.Drawing.Size(287, 534)
        Me.pnlNoNotify.TabIndex = 1
        '
        'pnlNotify
        '
        Me.pnlNotify.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNotify.Location = New System.Drawing.Point(0, 0)
        Me.pnlNotify.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlNotify.Name = "pnlNotify"
        Me.pnlNotify.Size = New System.Drawing.Size(287, 534)
        Me.pnlNotify.TabIndex = 0
        '
        'frmFloatingNotify
        '
        Me.ClientSize = New System.Drawing.Size(287, 534)
        Me.Controls.Add(Me.igPnlMain)
        Me.Name = "frmFloatingNotify"
        Me.igPnlMain.Controls.SetChildIndex(Me.pnlNotify, 0)
        Me.igPnlMain.Controls.SetChildIndex(Me.pnlNoNotify, 0)
        Me.igPnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlNoNotify As quameVik.Components.tbPanel
    Friend WithEvents pnlNotify As quameVik.Components.tbPanel
    Friend WithEvents igPnlMain As quameVik.Components.tbPanel
End Class
