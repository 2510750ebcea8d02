<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemNotify
    Inherits quameVik.Components.tbBaseGuiForm

    'Form 重写 Dispose，以清理组件列表。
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
    '可以使用 Windows 窗体设计器修改它。  请勿使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlNoSystemNotify = New System.Windows.Forms.Panel()
        Me.lblNoSystemNotify = New System.Windows.Forms.Label()
        Me.picNoSystemNotify = New System.Windows.Forms.PictureBox()
        Me.picLoading = New System.Windows.Forms.PictureBox()
        Me.timGetSystemNotify = New System.Windows.Forms.Timer(Me.components)
        Me.wbsSystemDetail = New quameVik.Components.tbWebBrowser()
        Me.lblTitle = New quameVik.Components.tbLabel()
        Me.pnlNoSystemNotify.SuspendLayout()
        CType(Me.picNoSystemNotify, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlNoSystemNotify
        '
        Me.pnlNoSystemNotify.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlNoSystemNotify.Controls.Add(Me.lblNoSystemNotify)
        Me.pnlNoSystemNotify.Controls.Add(Me.picNoSystemNotify)
        Me.pnlNoSystemNotify.Location = New System.Drawing.Point(0, 0)
        Me.pnlNoSystemNotify.Name = "pnlNoSystemNotify"
        Me.pnlNoSystemNotify.Size = New System.Drawing.Size(376, 442)
        Me.pnlNoSystemNotify.TabIndex = 1
        Me.pnlNoSystemNotify.Visible = False
        '
        'lblNoSystemNotify
        '
        Me.lblNoSystemNotify.Location = New System.Drawing.Point(-1, 179)
        Me.lblNoSystemNotify.Name = "lblNoSystemNotify"
        Me.lblNoSystemNotify.Size = New System.Drawing.Size(377, 71)
        Me.lblNoSystemNotify.TabIndex = 1
        Me.lblNoSystemNotify.Text = "暂时还没有任何系统消息，一旦有活动或者好友申请，可以立刻通过这里查询到。"
        Me.lblNoSystemNotify.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picNoSystemNotify
        '
        Me.picNoSystemNotify.Image = Global.AirClient.My.Resources.Resources.netError
        Me.picNoSystemNotify.InitialImage = Nothing
        Me.picNoSystemNotify.Location = New System.Drawing.Point(131, 113)
        Me.picNoSystemNotify.Name = "picNoSystemNotify"
        Me.picNoSystemNotify.Size = New System.Drawing.Size(115, 48)
        Me.picNoSystemNotify.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picNoSystemNotify.TabIndex = 0
        Me.picNoSystemNotify.TabStop = False
        '
        'picLoading
        '
        Me.picLoading.Location = New System.Drawing.Point(136, 160)
        Me.picLoading.Name = "picLoading"
        Me.picLoading.Size = New System.Drawing.Size(105, 105)
        Me.picLoading.TabIndex = 2
        Me.picLoading.TabStop = False
        '
        'timGetSystemNotify
        '
        Me.timGetSystemNotify.Interval = 1000
        '
        'wbsSystemDetail
        '
        Me.wbsSystemDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbsSystemDetail.Name = "wbsSystemDetail"
        Me.wbsSystemDetail.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(375, 30)
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSystemNotify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 440)
        Me.Controls.Add(Me.picLoading)
        Me.Controls.Add(Me.pnlNoSystemNotify)
        Me.Controls.Add(Me.wbsSystemDetail)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSystemNotify"
        Me.Text = "消息通知"
        Me.pnlNoSystemNotify.ResumeLayout(False)
        CType(Me.picNoSystemNotify, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlNoSystemNotify As System.Windows.Forms.Panel
    Friend WithEvents lblNoSystemNotify As System.Windows.Forms.Label
    Friend WithEvents picNoSystemNotify As System.Windows.Forms.PictureBox
    Friend WithEvents picLoading As System.Windows.Forms.PictureBox
    Friend WithEvents timGetSystemNotify As System.Windows.Forms.Timer
    Friend WithEvents wbsSystemDetail As quameVik.Components.tbWebBrowser
    Friend WithEvents lblTitle As quameVik.Components.tbLabel
End Class
