<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBatchCallTip
    Inherits quameVik.Components.tbBaseGuiForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlMain = New quameVik.Components.tbPanel()
        Me.lblGuide = New System.Windows.Forms.Label()
        Me.picTriangle = New quameVik.Components.tbPictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.pnlMain.SuspendLayout()
        CType(Me.picTriangle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.Controls.Add(Me.lblGuide)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(279, 54)
        Me.pnlMain.TabIndex = 0
        '
        'lblGuide
        '
        Me.lblGuide.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGuide.BackColor = System.Drawing.Color.Transparent
        Me.lblGuide.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblGuide.ForeColor = System.Drawing.Color.White
        Me.lblGuide.Location = New System.Drawing.Point(5, 10)
        Me.lblGuide.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblGuide.Name = "lblGuide"
        Me.lblGuide.Size = New System.Drawing.Size(270, 39)
        Me.lblGuide.TabIndex = 0
        '
        'picTriangle
        '
        Me.picTriangle.BackColor = System.Drawing.Color.Transparent
        Me.picTriangle.Location = New System.Drawing.Point(124, 54)
        Me.picTriangle.Name = "picTriangle"
        Me.picTriangle.Size = New System.Drawing.Size(38, 19)
        Me.picTriangle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTriangle.TabIndex = 1
        Me.picTriangle.TabStop = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.picIcon.Location = New System.Drawing.Point(0, 0)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(1, 1)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picIcon.TabIndex = 2
        Me.picIcon.TabStop = False
        Me.picIcon.Visible = False
        '
        'frmBatchCallTip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(279, 72)
        Me.Controls.Add(Me.picTriangle)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.picIcon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatchCallTip"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "批量呼叫提示框"
        Me.pnlMain.ResumeLayout(False)
        CType(Me.picTriangle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents picIcon As PictureBox
    Friend WithEvents lblGuide As Label
    Friend WithEvents pnlMain As quameVik.Components.tbPanel
    Friend WithEvents picTriangle As quameVik.Components.tbPictureBox
End Class
