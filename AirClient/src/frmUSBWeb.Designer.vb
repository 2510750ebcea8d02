<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUSBWeb
    Inherits quameVik.Components.tbBaseGuiForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
        Catch ex As Exception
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
        Me.pnlContainer = New quameVik.Components.tbPanel()
        Me.lblInfo = New System.Windows.Forms.LinkLabel()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.pnlTools = New quameVik.Components.tbPanel()
        Me.btnRefresh = New quameVik.Components.tbButton()
        Me.btnForward = New quameVik.Components.tbButton()
        Me.btnBack = New quameVik.Components.tbButton()
        Me.picOperation = New System.Windows.Forms.PictureBox()
        Me.pnlContainer.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTools.SuspendLayout()
        CType(Me.picOperation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlContainer
        '
        Me.pnlContainer.BackColor = System.Drawing.Color.Transparent
        Me.pnlContainer.Controls.Add(Me.lblInfo)
        Me.pnlContainer.Controls.Add(Me.picIcon)
        Me.pnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContainer.Location = New System.Drawing.Point(0, 39)
        Me.pnlContainer.Name = "pnlContainer"
        Me.pnlContainer.Size = New System.Drawing.Size(969, 535)
        Me.pnlContainer.TabIndex = 4
        '
        'lblInfo
        '
        Me.lblInfo.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.Font = New System.Drawing.Font("微软雅黑", 26.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblInfo.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblInfo.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(189, Byte), Integer))
        '
        'picIcon
        '
        Me.picIcon.Location = New System.Drawing.Point(0, 0)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(100, 50)
        Me.picIcon.TabIndex = 3
        Me.picIcon.TabStop = False
        '
        'pnlTools
        '
        Me.pnlTools.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.pnlTools.Controls.Add(Me.btnRefresh)
        Me.pnlTools.Controls.Add(Me.btnForward)
        Me.pnlTools.Controls.Add(Me.btnBack)
        Me.pnlTools.Controls.Add(Me.picOperation)
        Me.pnlTools.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTools.Location = New System.Drawing.Point(0, 0)
        Me.pnlTools.Name = "pnlTools"
        Me.pnlTools.Size = New System.Drawing.Size(969, 39)
        Me.pnlTools.TabIndex = 5
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnRefresh.ImageFocus = Global.AirClient.My.Resources.Resource.web_reload_h
        Me.btnRefresh.ImageNormal = Global.AirClient.My.Resources.Resource.web_reload_n
        Me.btnRefresh.ImagePressed = Global.AirClient.My.Resources.Resource.web_reload_c
        Me.btnRefresh.Location = New System.Drawing.Point(64, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(30, 30)
        Me.btnRefresh.State = quameVik.Components.ImageState.Normal
        Me.btnRefresh.TabIndex = 4
        '
        'btnForward
        '
        Me.btnForward.BackColor = System.Drawing.Color.Transparent
        Me.btnForward.ImageFocus = Global.AirClient.My.Resources.Resource.web_right_h
        Me.btnForward.ImageNormal = Global.AirClient.My.Resources.Resource.web_right_n
        Me.btnForward.ImagePressed = Global.AirClient.My.Resources.Resource.web_right_c
        Me.btnForward.Location = New System.Drawing.Point(34, 3)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(30, 30)
        Me.btnForward.State = quameVik.Components.ImageState.Normal
        Me.btnForward.TabIndex = 3
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Transparent
        Me.btnBack.ImageFocus = Global.AirClient.My.Resources.Resource.web_left_h
        Me.btnBack.ImageNormal = Global.AirClient.My.Resources.Resource.web_left_n
        Me.btnBack.ImagePressed = Global.AirClient.My.Resources.Resource.web_left_c
        Me.btnBack.Location = New System.Drawing.Point(4, 3)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(30, 30)
        Me.btnBack.State = quameVik.Components.ImageState.Normal
        Me.btnBack.TabIndex = 2
        '
        'picOperation
        '
        Me.picOperation.Location = New System.Drawing.Point(97, -2)
        Me.picOperation.Name = "picOperation"
        Me.picOperation.Size = New System.Drawing.Size(100, 50)
        Me.picOperation.TabIndex = 0
        Me.picOperation.TabStop = False
        '
        'frmUSBWeb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(969, 574)
        Me.Controls.Add(Me.pnlContainer)
        Me.Controls.Add(Me.pnlTools)
        Me.Name = "frmUSBWeb"
        Me.Text = "LoginHome"
        Me.pnlContainer.ResumeLayout(False)
        Me.pnlContainer.PerformLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTools.ResumeLayout(False)
        CType(Me.picOperation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlContainer As quameVik.Components.tbPanel
    Friend WithEvents lblInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTools As quameVik.Components.tbPanel
    Friend WithEvents btnRefresh As quameVik.Components.tbButton
    Friend WithEvents btnForward As quameVik.Components.tbButton
    Friend WithEvents btnBack As quameVik.Components.tbButton
    Friend WithEvents picOperation As System.Windows.Forms.PictureBox
    Private WithEvents wbFeedback As quameVik_CefSharp.WinForms.BrowserTabUserControl
End Class
