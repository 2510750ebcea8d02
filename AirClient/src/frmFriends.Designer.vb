<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmFriends
    Inherits quameVik.Components.tbBaseGuiForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnlDgv = New quameVik.Components.tbPanel()
        Me.btnAddFriends = New quameVik.Components.tbButton()
        Me.SuspendLayout()
        '
        'pnlDgv
        '
        Me.pnlDgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDgv.Name = "pnlDgv"
        '
        'btnAddFriends
        '
        Me.btnAddFriends.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddFriends.Name = "btnAddFriends"
        Me.btnAddFriends.Size = New System.Drawing.Size(260, 32)
        Me.btnAddFriends.Text = "Add a friend"
        '
        'frmFriends
        '
        Me.ClientSize = New System.Drawing.Size(260, 500)
        Me.Controls.Add(Me.pnlDgv)
        Me.Controls.Add(Me.btnAddFriends)
        Me.Name = "frmFriends"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents btnAddFriends As quameVik.Components.tbButton
    Friend WithEvents pnlDgv As quameVik.Components.tbPanel
    Friend WithEvents tmrDragAndDrop As Timer
    Friend WithEvents pnlDragAndDrop As quameVik.Components.tbPanel
    Friend WithEvents lblDragAndDrop As LinkLabel
End Class
