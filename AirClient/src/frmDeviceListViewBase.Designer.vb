<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeviceListViewBase
    Inherits quameVik.Components.tbBaseGuiForm


    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.pnlContainer = New quameVik.Components.tbPanel()
		Me.pnlTitle = New quameVik.Components.tbPanel()
		Me.txtSearch = New quameVik.Components.tbSearch()
		Me.btnRefresh = New quameVik.Components.tbButton()
		Me.picLoading = New System.Windows.Forms.PictureBox()
		Me.lblTitle = New quameVik.Components.tbLabel()
		Me.pnlFull = New quameVik.Components.tbPanel()
		Me.btnBack = New quameVik.Components.tbButton()
		Me.pnlBottom = New quameVik.Components.tbPanel()
		Me.btnViewList = New quameVik.Components.tbButton()
		Me.pnlTitle.SuspendLayout()
		CType(Me.picLoading, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlBottom.SuspendLayout()
		Me.SuspendLayout()
		'
		'pnlContainer
		'
		Me.pnlContainer.BackColor = System.Drawing.Color.Transparent
		Me.pnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlContainer.Location = New System.Drawing.Point(0, 109)
		Me.pnlContainer.Name = "pnlContainer"
		Me.pnlContainer.Size = New System.Drawing.Size(373, 526)
		Me.pnlContainer.SizeMode = quameVik.Components.tbPanel.tbSizeMode.None
		Me.pnlContainer.TabIndex = 11
		'
		'pnlTitle
		'
		Me.pnlTitle.AllowDragging = False
		Me.pnlTitle.BackColor = System.Drawing.Color.Transparent
		Me.pnlTitle.Controls.Add(Me.txtSearch)
		Me.pnlTitle.Controls.Add(Me.btnRefresh)
		Me.pnlTitle.Controls.Add(Me.picLoading)
		Me.pnlTitle.Controls.Add(Me.lblTitle)
		Me.pnlTitle.Controls.Add(Me.pnlFull)
		Me.pnlTitle.Controls.Add(Me.btnBack)
		Me.pnlTitle.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnlTitle.Location = New System.Drawing.Point(0, 0)
		Me.pnlTitle.Name = "pnlTitle"
		Me.pnlTitle.Size = New System.Drawing.Size(373, 109)
		Me.pnlTitle.SizeMode = quameVik.Components.tbPanel.tbSizeMode.None
		Me.pnlTitle.TabIndex = 10
		'
		'txtSearch
		'
		Me.txtSearch.BackColor = System.Drawing.Color.Transparent
		Me.txtSearch.Location = New System.Drawing.Point(20, 66)
		Me.txtSearch.Name = "txtSearch"
		Me.txtSearch.Size = New System.Drawing.Size(333, 25)
		Me.txtSearch.TabIndex = 2
		Me.txtSearch.Visible = False
		'
		'btnRefresh
		'
		Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
		Me.btnRefresh.BackGroundWord = Nothing
		Me.btnRefresh.ButtonAlignDirection = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnRefresh.ButtonEdge = New System.Drawing.Size(10, 5)
		Me.btnRefresh.ButtonImage = Nothing
		Me.btnRefresh.ButtonImageSize = New System.Drawing.Size(16, 16)
		Me.btnRefresh.ButtonImageState = quameVik.Components.ImageState.None
		Me.btnRefresh.ButtonImageVF = Nothing
		Me.btnRefresh.ButtonMode = quameVik.Components.tbButton.tbButtonMode.None
		Me.btnRefresh.ButtonWord = Nothing
		Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnRefresh.DBC2SBCInputZH = True
		Me.btnRefresh.DefaultWidth = 0
		Me.btnRefresh.Location = New System.Drawing.Point(323, 14)
		Me.btnRefresh.Name = "btnRefresh"
		Me.btnRefresh.NormalBackColor = System.Drawing.Color.Empty
		Me.btnRefresh.Size = New System.Drawing.Size(33, 25)
		Me.btnRefresh.TabIndex = 1
		'
		'picLoading
		'
		Me.picLoading.BackColor = System.Drawing.Color.Transparent
		Me.picLoading.Image = Global.AirClient.My.Resources.Resources.v2_refresh
		Me.picLoading.Location = New System.Drawing.Point(0, 0)
		Me.picLoading.Name = "picLoading"
		Me.picLoading.Size = New System.Drawing.Size(0, 0)
		Me.picLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picLoading.TabIndex = 3
		Me.picLoading.TabStop = False
		Me.picLoading.Visible = False
		'
		'lblTitle
		'
		Me.lblTitle.AutoEllipsis = True
		Me.lblTitle.BackColor = System.Drawing.Color.Transparent
		Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
		Me.lblTitle.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.lblTitle.ForeColor = System.Drawing.Color.White
		Me.lblTitle.Location = New System.Drawing.Point(0, 23)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Size = New System.Drawing.Size(373, 31)
		Me.lblTitle.SuperFineControlTag = Nothing
		Me.lblTitle.SuperMini2ControlTag = Nothing
		Me.lblTitle.SuperMiniControlTag = Nothing
		Me.lblTitle.SuperTinyControlTag = Nothing
		Me.lblTitle.TabIndex = 0
		Me.lblTitle.Text = "联系人"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'pnlFull
		'
		Me.pnlFull.AllowDragging = True
		Me.pnlFull.BackColor = System.Drawing.Color.Transparent
		Me.pnlFull.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnlFull.Location = New System.Drawing.Point(0, 0)
		Me.pnlFull.Name = "pnlFull"
		Me.pnlFull.Size = New System.Drawing.Size(373, 23)
		Me.pnlFull.SizeMode = quameVik.Components.tbPanel.tbSizeMode.None
		Me.pnlFull.TabIndex = 8
		'
		'btnBack
		'
		Me.btnBack.BackColor = System.Drawing.Color.Transparent
		Me.btnBack.BackGroundWord = Nothing
		Me.btnBack.ButtonAlignDirection = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnBack.ButtonEdge = New System.Drawing.Size(10, 5)
		Me.btnBack.ButtonImage = Nothing
		Me.btnBack.ButtonImageSize = New System.Drawing.Size(16, 16)
		Me.btnBack.ButtonImageState = quameVik.Components.ImageState.None
		Me.btnBack.ButtonImageVF = Nothing
		Me.btnBack.ButtonMode = quameVik.Components.tbButton.tbButtonMode.None
		Me.btnBack.ButtonWord = Nothing
		Me.btnBack.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnBack.DBC2SBCInputZH = True
		Me.btnBack.DefaultWidth = 0
		Me.btnBack.Location = New System.Drawing.Point(16, 14)
		Me.btnBack.Name = "btnBack"
		Me.btnBack.NormalBackColor = System.Drawing.Color.Empty
		Me.btnBack.Size = New System.Drawing.Size(33, 25)
		Me.btnBack.TabIndex = 0
		'
		'pnlBottom
		'
		Me.pnlBottom.AllowDragging = True
		Me.pnlBottom.BackColor = System.Drawing.Color.Transparent
		Me.pnlBottom.Controls.Add(Me.btnViewList)
		Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.pnlBottom.Location = New System.Drawing.Point(0, 623)
		Me.pnlBottom.Name = "pnlBottom"
		Me.pnlBottom.Size = New System.Drawing.Size(373, 52)
		Me.pnlBottom.SizeMode = quameVik.Components.tbPanel.tbSizeMode.None
		Me.pnlBottom.TabIndex = 9
		'
		'btnViewList
		'
		Me.btnViewList.BackColor = System.Drawing.Color.Transparent
		Me.btnViewList.BackGroundWord = Nothing
		Me.btnViewList.ButtonAlignDirection = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnViewList.ButtonEdge = New System.Drawing.Size(10, 5)
		Me.btnViewList.ButtonImage = Nothing
		Me.btnViewList.ButtonImageSize = New System.Drawing.Size(16, 16)
		Me.btnViewList.ButtonImageState = quameVik.Components.ImageState.None
		Me.btnViewList.ButtonImageVF = Nothing
		Me.btnViewList.ButtonMode = quameVik.Components.tbButton.tbButtonMode.None
		Me.btnViewList.ButtonWord = Nothing
		Me.btnViewList.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnViewList.DBC2SBCInputZH = True
		Me.btnViewList.DefaultWidth = 0
		Me.btnViewList.Location = New System.Drawing.Point(164, 15)
		Me.btnViewList.Name = "btnViewList"
		Me.btnViewList.NormalBackColor = System.Drawing.Color.Empty
		Me.btnViewList.Size = New System.Drawing.Size(74, 24)
		Me.btnViewList.TabIndex = 7
		Me.btnViewList.Visible = False
		'
		'frmDeviceListViewBase
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(24, Byte), Integer))
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
		Me.ClientSize = New System.Drawing.Size(373, 675)
		Me.Controls.Add(Me.pnlContainer)
		Me.Controls.Add(Me.pnlTitle)
		Me.Controls.Add(Me.pnlBottom)
		Me.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.Name = "frmDeviceListViewBase"
		Me.Shadow = True
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.pnlTitle.ResumeLayout(False)
		CType(Me.picLoading, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlBottom.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents pnlContainer As quameVik.Components.tbPanel
	Friend WithEvents pnlTitle As quameVik.Components.tbPanel
	Friend WithEvents txtSearch As quameVik.Components.tbSearch
	Friend WithEvents btnRefresh As quameVik.Components.tbButton
	Friend WithEvents picLoading As System.Windows.Forms.PictureBox
	Protected WithEvents lblTitle As quameVik.Components.tbLabel
	Friend WithEvents pnlFull As quameVik.Components.tbPanel
	Friend WithEvents btnBack As quameVik.Components.tbButton
    Friend WithEvents pnlBottom As quameVik.Components.tbPanel
    Protected WithEvents btnViewList As quameVik.Components.tbButton
End Class
