Imports quameVik.Components

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNearbyTransferList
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNearbyTransferList))
		Me.pnlMain = New System.Windows.Forms.Panel()
		Me.btnStart = New quameVik.Components.tbButton()
		Me.btnStop = New quameVik.Components.tbButton()
		Me.btnDelete = New quameVik.Components.tbButton()
		Me.btnMoveUp = New quameVik.Components.tbButton()
		Me.btnMoveDown = New quameVik.Components.tbButton()
		Me.btnOpen = New quameVik.Components.tbButton()
		Me.menuDownload = New quameVik.Components.tbContextMenuStrip(Me.components)
		Me.tsmiOpenExplorer = New System.Windows.Forms.ToolStripMenuItem()
		Me.tsmiDeleteItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.pnlTop = New quameVik.Components.tbPanel()
		Me.tipDgvCell = New System.Windows.Forms.ToolTip(Me.components)
		Me.menuDownloadError = New quameVik.Components.tbContextMenuStrip(Me.components)
		Me.tsmiJoinQQ = New System.Windows.Forms.ToolStripMenuItem()
		Me.timiTunesDowmload = New System.Windows.Forms.ToolStripMenuItem()
		Me.tsmiShowError = New System.Windows.Forms.ToolStripMenuItem()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.dgvTask = New tbDataGridViewEx()
		Me.pnlMain.SuspendLayout()
		Me.menuDownload.SuspendLayout()
		Me.SuspendLayout()
		'
		'pnlMain
		'
		Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
		Me.pnlMain.Controls.Add(Me.btnStart)
		Me.pnlMain.Controls.Add(Me.btnStop)
		Me.pnlMain.Controls.Add(Me.btnDelete)
		Me.pnlMain.Controls.Add(Me.btnMoveUp)
		Me.pnlMain.Controls.Add(Me.btnMoveDown)
		Me.pnlMain.Controls.Add(Me.btnOpen)
		Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.pnlMain.Location = New System.Drawing.Point(0, 519)
		Me.pnlMain.Margin = New System.Windows.Forms.Padding(1)
		Me.pnlMain.Name = "pnlMain"
		Me.pnlMain.Size = New System.Drawing.Size(802, 58)
		Me.pnlMain.TabIndex = 0
		'
		'btnStart
		'
		Me.btnStart.Alignment = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnStart.Enabled = False
		Me.btnStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer))
		Me.btnStart.Image = Global.AirClient.My.Resources.Resources.btn_normal
		Me.btnStart.ImageState = quameVik.Components.ImageState.Linear
		Me.btnStart.ItemCount = 2
		Me.btnStart.Location = New System.Drawing.Point(19, 16)
		Me.btnStart.Margin = New System.Windows.Forms.Padding(6, 5, 9, 5)
		Me.btnStart.Name = "btnStart"
		Me.btnStart.Size = New System.Drawing.Size(54, 24)
		Me.btnStart.TabIndex = 1
		Me.btnStart.Text = "开始"
		'
		'btnStop
		'
		Me.btnStop.Alignment = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnStop.Enabled = False
		Me.btnStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer))
		Me.btnStop.Image = Global.AirClient.My.Resources.Resources.btn_normal
		Me.btnStop.ImageState = quameVik.Components.ImageState.Linear
		Me.btnStop.ItemCount = 2
		Me.btnStop.Location = New System.Drawing.Point(88, 16)
		Me.btnStop.Margin = New System.Windows.Forms.Padding(5)
		Me.btnStop.Name = "btnStop"
		Me.btnStop.Size = New System.Drawing.Size(54, 24)
		Me.btnStop.TabIndex = 1
		Me.btnStop.Text = "暂停"
		'
		'btnDelete
		'
		Me.btnDelete.Alignment = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnDelete.Enabled = False
		Me.btnDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer))
		Me.btnDelete.Image = Global.AirClient.My.Resources.Resources.btn_normal
		Me.btnDelete.ImageState = quameVik.Components.ImageState.Linear
		Me.btnDelete.ItemCount = 2
		Me.btnDelete.Location = New System.Drawing.Point(157, 16)
		Me.btnDelete.Margin = New System.Windows.Forms.Padding(5)
		Me.btnDelete.Name = "btnDelete"
		Me.btnDelete.Size = New System.Drawing.Size(74, 24)
		Me.btnDelete.TabIndex = 1
		Me.btnDelete.Text = "移除要求"
		'
		'btnMoveUp
		'
		Me.btnMoveUp.Alignment = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnMoveUp.Enabled = False
		Me.btnMoveUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer))
		Me.btnMoveUp.Image = Global.AirClient.My.Resources.Resources.btn_normal
		Me.btnMoveUp.ImageState = quameVik.Components.ImageState.Linear
		Me.btnMoveUp.ItemCount = 2
		Me.btnMoveUp.Location = New System.Drawing.Point(236, 16)
		Me.btnMoveUp.Margin = New System.Windows.Forms.Padding(9, 5, 6, 5)
		Me.btnMoveUp.Name = "btnMoveUp"
		Me.btnMoveUp.Size = New System.Drawing.Size(54, 24)
		Me.btnMoveUp.TabIndex = 1
		Me.btnMoveUp.Text = "上移"
		'
		'btnMoveDown
		'
		Me.btnMoveDown.Alignment = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnMoveDown.Enabled = False
		Me.btnMoveDown.ForeColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer))
		Me.btnMoveDown.Image = Global.AirClient.My.Resources.Resources.btn_normal
		Me.btnMoveDown.ImageState = quameVik.Components.ImageState.Linear
		Me.btnMoveDown.ItemCount = 2
		Me.btnMoveDown.Location = New System.Drawing.Point(305, 16)
		Me.btnMoveDown.Margin = New System.Windows.Forms.Padding(5)
		Me.btnMoveDown.Name = "btnMoveDown"
		Me.btnMoveDown.Size = New System.Drawing.Size(54, 24)
		Me.btnMoveDown.TabIndex = 1
		Me.btnMoveDown.Text = "下移"
		'
		'btnOpen
		'
		Me.btnOpen.Alignment = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnOpen.Enabled = False
		Me.btnOpen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(101, Byte), Integer))
		Me.btnOpen.Image = Global.AirClient.My.Resources.Resources.btn_normal
		Me.btnOpen.ImageState = quameVik.Components.ImageState.Linear
		Me.btnOpen.ItemCount = 2
		Me.btnOpen.Location = New System.Drawing.Point(374, 16)
		Me.btnOpen.Margin = New System.Windows.Forms.Padding(5)
		Me.btnOpen.Name = "btnOpen"
		Me.btnOpen.Size = New System.Drawing.Size(74, 24)
		Me.btnOpen.TabIndex = 1
		Me.btnOpen.Text = "查看文件"
		'
		'menuDownload
		'
		Me.menuDownload.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.menuDownload.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.menuDownload.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOpenExplorer, Me.tsmiDeleteItem})
		Me.menuDownload.Margin = New System.Windows.Forms.Padding(5)
		Me.menuDownload.Name = "menuContact"
		Me.menuDownload.Size = New System.Drawing.Size(201, 55)
		'
		'tsmiOpenExplorer
		'
		Me.tsmiOpenExplorer.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
		Me.tsmiOpenExplorer.Name = "tsmiOpenExplorer"
		Me.tsmiOpenExplorer.Size = New System.Drawing.Size(200, 26)
		Me.tsmiOpenExplorer.Text = "查看接收到的文件"
		'
		'tsmiDeleteItem
		'
		Me.tsmiDeleteItem.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
		Me.tsmiDeleteItem.Name = "tsmiDeleteItem"
		Me.tsmiDeleteItem.Size = New System.Drawing.Size(200, 26)
		Me.tsmiDeleteItem.Text = "移除传输要求"
		'
		'pnlTop
		'
		Me.pnlTop.BorderColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(184, Byte), Integer))
		Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnlTop.Location = New System.Drawing.Point(-9999, -9999)
		Me.pnlTop.Name = "pnlTop"
		Me.pnlTop.Size = New System.Drawing.Size(803, 2)
		Me.pnlTop.TabIndex = 55
		'
		'menuDownloadError
		'
		Me.menuDownloadError.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.menuDownloadError.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiJoinQQ, Me.timiTunesDowmload, Me.tsmiShowError})
		Me.menuDownloadError.Margin = New System.Windows.Forms.Padding(5)
		Me.menuDownloadError.Name = "menuContact"
		Me.menuDownloadError.Size = New System.Drawing.Size(237, 88)
		'
		'tsmiJoinQQ
		'
		Me.tsmiJoinQQ.AutoToolTip = True
		Me.tsmiJoinQQ.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
		Me.tsmiJoinQQ.Name = "tsmiJoinQQ"
		Me.tsmiJoinQQ.Size = New System.Drawing.Size(236, 26)
		Me.tsmiJoinQQ.Text = "加入QQ群联系我们"
		Me.tsmiJoinQQ.ToolTipText = "复制移动端设备的ID和PIN到你的剪贴板，申请加入技术支持QQ群时粘贴所需兼容性信息" &
    ""
		'
		'timiTunesDowmload
		'
		Me.timiTunesDowmload.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
		Me.timiTunesDowmload.Name = "timiTunesDowmload"
		Me.timiTunesDowmload.Size = New System.Drawing.Size(236, 26)
		Me.timiTunesDowmload.Text = "通过iTunes方式传输"
		'
		'tsmiShowError
		'
		Me.tsmiShowError.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
		Me.tsmiShowError.Name = "tsmiShowError"
		Me.tsmiShowError.Size = New System.Drawing.Size(236, 26)
		Me.tsmiShowError.Text = "查看错误信息"
		'
		'lblTitle
		'
		Me.lblTitle.AutoSize = True
		Me.lblTitle.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
		Me.lblTitle.Location = New System.Drawing.Point(10, 41)
		Me.lblTitle.Margin = New System.Windows.Forms.Padding(0)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Size = New System.Drawing.Size(100, 22)
		Me.lblTitle.TabIndex = 1
		Me.lblTitle.Text = "传输列表"
		'
		'dgvTask
		'
		Me.dgvTask.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dgvTask.Name = "dgvTask"
		'
		'frmNearbyTransferList
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(145.0!, 140.0!)
		Me.ClientSize = New System.Drawing.Size(802, 577)
		Me.Controls.Add(Me.dgvTask)
		Me.Controls.Add(Me.pnlTop)
		Me.Controls.Add(Me.pnlMain)
		Me.Controls.Add(Me.lblTitle)
		Me.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Margin = New System.Windows.Forms.Padding(5)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmNearbyTransferList"
		Me.ShowIcon = False
		Me.ShowIconOnTitleBar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "传输列表"
		Me.TitleHeight = 25.0!
		Me.pnlMain.ResumeLayout(False)
		Me.menuDownload.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

	Friend WithEvents pnlMain As Panel
	Friend WithEvents btnStart As tbButton
    Friend WithEvents btnStop As tbButton
    Friend WithEvents btnDelete As tbButton
    Friend WithEvents btnMoveUp As tbButton
    Friend WithEvents btnMoveDown As tbButton
    Friend WithEvents btnOpen As tbButton
    Friend WithEvents menuDownload As tbContextMenuStrip
    Friend WithEvents tsmiOpenExplorer As ToolStripMenuItem
    Friend WithEvents tsmiDeleteItem As ToolStripMenuItem
    Friend WithEvents pnlTop As tbPanel
    Friend WithEvents tipDgvCell As ToolTip
    Friend WithEvents menuDownloadError As tbContextMenuStrip
    Friend WithEvents tsmiJoinQQ As ToolStripMenuItem
    Friend WithEvents timiTunesDowmload As ToolStripMenuItem
    Friend WithEvents tsmiShowError As ToolStripMenuItem
    Friend WithEvents lblTitle As Label
    Friend WithEvents dgvTask As tbDataGridViewEx
End Class
