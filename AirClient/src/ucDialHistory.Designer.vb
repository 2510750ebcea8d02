<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDialHistory
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlMain = New quameVik.Components.tbPanel()
        Me.txtCurrent = New AirClient.tbTextBoxEx()
        Me.btnBackspace = New quameVik.Components.tbButton()
        Me.pnlHistory = New quameVik.Components.tbPanel()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.txtCurrent)
        Me.pnlMain.Controls.Add(Me.btnBackspace)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(512, 32)
        Me.pnlMain.TabIndex = 0
        '
        'txtCurrent
        '
        Me.txtCurrent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCurrent.Font = New System.Drawing.Font("Arial", 14.0!)
        Me.txtCurrent.Name = "txtCurrent"
        Me.txtCurrent.TabIndex = 0
        '
        'btnBackspace
        '
        Me.btnBackspace.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnBackspace.Name = "btnBackspace"
        Me.btnBackspace.Size = New System.Drawing.Size(40, 32)
        Me.btnBackspace.TabIndex = 1
        Me.btnBackspace.Text = "<"
        '
        'pnlHistory
        '
        Me.pnlHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHistory.Name = "pnlHistory"
        Me.pnlHistory.TabIndex = 1
        '
        'ucDialHistory
        '
        Me.Controls.Add(Me.pnlHistory)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "ucDialHistory"
        Me.Size = New System.Drawing.Size(512, 80)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents txtCurrent As tbTextBoxEx
    Friend WithEvents btnBackspace As quameVik.Components.tbButton
    Friend WithEvents pnlHistory As quameVik.Components.tbPanel
    Friend WithEvents pnlMain As quameVik.Components.tbPanel
End Class
