<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownloading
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
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownloading))
        Me.txtSearch = New quameVik.Components.tbSearch()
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
        Me.dgvTask = New tbDataGridViewEx()
        Me.pnlMain.SuspendLayout()
        Me.menuDownload.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.dgvTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(803, 8)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(125, 23)
        Me.txtSearch.TabIndex = 0
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.dgvTask)
        Me.pnlMain.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.AirClient.My.MySettings.Default, "PanelColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(941, 433)
        Me.pnlMain.TabIndex = 17
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStart.BackColor = System.Drawing.Color.Transparent
        Me.btnStart.ImageState = quameVik.Components.ImageState.Normal
        Me.btnStart.Location = New System.Drawing.Point(1, 8)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Radius = 3
        Me.btnStart.Size = New System.Drawing.Size(65, 23)
        Me.btnStart.TabIndex = 18
        Me.btnStart.Text = "开始"
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStop.BackColor = System.Drawing.Color.Transparent
        Me.btnStop.ImageState = quameVik.Components.ImageState.Normal
        Me.btnStop.Location = New System.Drawing.Point(106, 8)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Radius = 3
        Me.btnStop.Size = New System.Drawing.Size(65, 23)
        Me.btnStop.TabIndex = 19
        Me.btnStop.Text = "暂停"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.ImageState = quameVik.Components.ImageState.Normal
        Me.btnDelete.Location = New System.Drawing.Point(211, 8)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Radius = 3
        Me.btnDelete.Size = New System.Drawing.Size(65, 23)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Text = "删除"
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMoveUp.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnMoveUp, "btnMoveUp")
        Me.btnMoveUp.ImageState = quameVik.Components.ImageState.Normal
        Me.btnMoveUp.Location = New System.Drawing.Point(410, 8)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Radius = 3
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMoveDown.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnMoveDown, "btnMoveDown")
        Me.btnMoveDown.ImageState = quameVik.Components.ImageState.Normal
        Me.btnMoveDown.Location = New System.Drawing.Point(455, 8)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Radius = 3
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOpen.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen.ImageState = quameVik.Components.ImageState.Normal
        Me.btnOpen.Location = New System.Drawing.Point(316, 8)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Radius = 3
        Me.btnOpen.Size = New System.Drawing.Size(85, 23)
        Me.btnOpen.TabIndex = 21
        Me.btnOpen.Text = "打开文件夹"
        '
        'menuDownload
        '
        Me.menuDownload.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.menuDownload.ImageList = Nothing
        Me.menuDownload.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOpenExplorer, Me.tsmiDeleteItem})
        Me.menuDownload.MenuStrip = Nothing
        Me.menuDownload.Name = "menuDownload"
        Me.menuDownload.Size = New System.Drawing.Size(118, 48)
        '
        'tsmiOpenExplorer
        '
        Me.tsmiOpenExplorer.Name = "tsmiOpenExplorer"
        Me.tsmiOpenExplorer.Size = New System.Drawing.Size(117, 22)
        Me.tsmiOpenExplorer.Text = "打开路径"
        '
        'tsmiDeleteItem
        '
        Me.tsmiDeleteItem.Name = "tsmiDeleteItem"
        Me.tsmiDeleteItem.Size = New System.Drawing.Size(117, 22)
        Me.tsmiDeleteItem.Text = "删除"
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.BackColor = System.Drawing.Color.Transparent
        Me.pnlTop.Controls.Add(Me.btnOpen)
        Me.pnlTop.Controls.Add(Me.btnMoveDown)
        Me.pnlTop.Controls.Add(Me.btnDelete)
        Me.pnlTop.Controls.Add(Me.btnStop)
        Me.pnlTop.Controls.Add(Me.btnStart)
        Me.pnlTop.Controls.Add(Me.txtSearch)
        Me.pnlTop.Controls.Add(Me.btnMoveUp)
        Me.pnlTop.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.AirClient.My.MySettings.Default, "App_SearchBackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.pnlTop.DataBindings.Add(New System.Windows.Forms.Binding("BorderColor", Global.AirClient.My.MySettings.Default, "App_SearchBackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(931, 39)
        Me.pnlTop.TabIndex = 15
        '
        'menuDownloadError
        '
        Me.menuDownloadError.ImageList = Nothing
        Me.menuDownloadError.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiJoinQQ, Me.timiTunesDowmload, Me.tsmiShowError})
        Me.menuDownloadError.MenuStrip = Nothing
        Me.menuDownloadError.Name = "menuDownloadError"
        Me.menuDownloadError.OptionText = Nothing
        Me.menuDownloadError.SelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.menuDownloadError.SelectedForeColor = System.Drawing.Color.Black
        Me.menuDownloadError.Size = New System.Drawing.Size(177, 70)
        '
        'tsmiJoinQQ
        '
        Me.tsmiJoinQQ.ForeColor = System.Drawing.Color.Black
        Me.tsmiJoinQQ.Name = "tsmiJoinQQ"
        Me.tsmiJoinQQ.Size = New System.Drawing.Size(176, 22)
        Me.tsmiJoinQQ.Text = "加入官方QQ群"
        '
        'timiTunesDowmload
        '
        Me.timiTunesDowmload.ForeColor = System.Drawing.Color.Black
        Me.timiTunesDowmload.Name = "timiTunesDowmload"
        Me.timiTunesDowmload.Size = New System.Drawing.Size(176, 22)
        Me.timiTunesDowmload.Text = "去iTunes下载"
        '
        'tsmiShowError
        '
        Me.tsmiShowError.ForeColor = System.Drawing.Color.Black
        Me.tsmiShowError.Name = "tsmiShowError"
        Me.tsmiShowError.Size = New System.Drawing.Size(176, 22)
        Me.tsmiShowError.Text = "查看错误详情"
        '
        'dgvTask
        '
        Me.dgvTask.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTask.BackgroundColor = System.Drawing.Color.White
        Me.dgvTask.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.AirClient.My.MySettings.Default, "GridViewBackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.dgvTask.Location = New System.Drawing.Point(0, 0)
        Me.dgvTask.Name = "dgvTask"
        Me.dgvTask.Size = New System.Drawing.Size(941, 433)
        Me.dgvTask.TabIndex = 3
        '
        'frmDownloading
        '
        Me.AcceptButton = Nothing
        Me.AllowDrop = True
        Me.CancelButton = Nothing
        Me.ClientSize = New System.Drawing.Size(941, 510)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "frmDownloading"
        Me.Padding = New System.Windows.Forms.Padding(0, 48, 0, 20)
        Me.Text = "Form2"
        Me.pnlMain.ResumeLayout(False)
        Me.menuDownload.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        CType(Me.dgvTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtSearch As quameVik.Components.tbSearch
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents btnStart As quameVik.Components.tbButton
    Friend WithEvents btnStop As quameVik.Components.tbButton
    Friend WithEvents btnDelete As quameVik.Components.tbButton
    Friend WithEvents btnMoveUp As quameVik.Components.tbButton
    Friend WithEvents btnMoveDown As quameVik.Components.tbButton
    Friend WithEvents btnOpen As quameVik.Components.tbButton
    Friend WithEvents menuDownload As quameVik.Components.tbContextMenuStrip
    Friend WithEvents tsmiOpenExplorer As ToolStripMenuItem
    Friend WithEvents tsmiDeleteItem As ToolStripMenuItem
    Friend WithEvents pnlTop As quameVik.Components.tbPanel
    Friend WithEvents tipDgvCell As ToolTip
    Friend WithEvents menuDownloadError As quameVik.Components.tbContextMenuStrip
    Friend WithEvents tsmiJoinQQ As ToolStripMenuItem
    Friend WithEvents timiTunesDowmload As ToolStripMenuItem
    Friend WithEvents tsmiShowError As ToolStripMenuItem
    Friend WithEvents dgvTask As tbDataGridViewEx
End Class
