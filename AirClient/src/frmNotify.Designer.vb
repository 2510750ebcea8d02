<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotify
    Inherits AirClient.frmAirBase

    'Component 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlMain = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlDevice = New System.Windows.Forms.Panel()
        Me.pnlDatagridview = New System.Windows.Forms.Panel()
        Me.pnlNotifyInfo = New System.Windows.Forms.Panel()
        Me.pnlSplit = New System.Windows.Forms.Panel()
        Me.pnlShowAllDevice = New quameVik.Components.tbPanel()
        Me.pnlImageLbl = New System.Windows.Forms.Panel()
        Me.lblNoMessage = New System.Windows.Forms.Label()
        Me.picNoMessage = New System.Windows.Forms.PictureBox()
        Me.pnlDeviceUpdate = New System.Windows.Forms.Panel()
        Me.pnlNoCallLog = New quameVik.Components.tbPanel()
        Me.lblNoRow = New System.Windows.Forms.Label()
        Me.pnlLoadingFail = New System.Windows.Forms.Panel()
        Me.picLoadingFailure = New System.Windows.Forms.PictureBox()
        Me.btnRetry = New quameVik.Components.tbButton()
        Me.lblLoadingFailure = New AirClient.tbMultilineLable()
        Me.picLoading = New quameVik.Components.tbPictureBox()
        Me.UcGuidanceBindingDevice1 = New AirClient.ucGuidanceBindingDevice()
        Me.tlpTitle = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlPushTitle = New quameVik.Components.tbPanel()
        Me.pnlTool = New quameVik.Components.tbPanel()
        Me.btnRemove = New quameVik.Components.tbButton()
        Me.pnlMain.SuspendLayout()
        Me.pnlDatagridview.SuspendLayout()
        Me.pnlImageLbl.SuspendLayout()
        CType(Me.picNoMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNoCallLog.SuspendLayout()
        Me.pnlLoadingFail.SuspendLayout()
        CType(Me.picLoadingFailure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.ColumnCount = 1
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 537.0!))
        Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlMain.Controls.Add(Me.pnlDevice, 0, 1)
        Me.pnlMain.Controls.Add(Me.pnlDatagridview, 1, 1)
        Me.pnlMain.Controls.Add(Me.UcGuidanceBindingDevice1, 1, 0)
        Me.pnlMain.Controls.Add(Me.tlpTitle, 0, 0)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.RowCount = 2
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlMain.Size = New System.Drawing.Size(1067, 713)
        Me.pnlMain.TabIndex = 0
        '
        'pnlDevice
        '
        Me.pnlDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDevice.Location = New System.Drawing.Point(3, 48)
        Me.pnlDevice.Name = "pnlDevice"
        Me.pnlDevice.Size = New System.Drawing.Size(271, 662)
        Me.pnlDevice.TabIndex = 0
        '
        'pnlDatagridview
        '
        Me.pnlDatagridview.Controls.Add(Me.pnlNotifyInfo)
        Me.pnlDatagridview.Controls.Add(Me.pnlSplit)
        Me.pnlDatagridview.Controls.Add(Me.pnlShowAllDevice)
        Me.pnlDatagridview.Controls.Add(Me.pnlImageLbl)
        Me.pnlDatagridview.Controls.Add(Me.pnlDeviceUpdate)
        Me.pnlDatagridview.Controls.Add(Me.pnlNoCallLog)
        Me.pnlDatagridview.Controls.Add(Me.pnlLoadingFail)
        Me.pnlDatagridview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDatagridview.Location = New System.Drawing.Point(280, 48)
        Me.pnlDatagridview.Name = "pnlDatagridview"
        Me.pnlDatagridview.Size = New System.Drawing.Size(537, 662)
        Me.pnlDatagridview.TabIndex = 2
        '
        'pnlNotifyInfo
        '
        Me.pnlNotifyInfo.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlNotifyInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNotifyInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNotifyInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlNotifyInfo.Name = "pnlNotifyInfo"
        Me.pnlNotifyInfo.Size = New System.Drawing.Size(537, 662)
        Me.pnlNotifyInfo.TabIndex = 0
        '
        'pnlSplit
        '
        Me.pnlSplit.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.pnlSplit.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSplit.Location = New System.Drawing.Point(0, 0)
        Me.pnlSplit.Name = "pnlSplit"
        Me.pnlSplit.Size = New System.Drawing.Size(3, 662)
        Me.pnlSplit.TabIndex = 1
        '
        'pnlShowAllDevice
        '
        Me.pnlShowAllDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlShowAllDevice.Location = New System.Drawing.Point(0, 0)
        Me.pnlShowAllDevice.Name = "pnlShowAllDevice"
        Me.pnlShowAllDevice.Size = New System.Drawing.Size(537, 662)
        Me.pnlShowAllDevice.TabIndex = 2
        Me.pnlShowAllDevice.Visible = False
        '
        'pnlImageLbl
        '
        Me.pnlImageLbl.Controls.Add(Me.lblNoMessage)
        Me.pnlImageLbl.Controls.Add(Me.picNoMessage)
        Me.pnlImageLbl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImageLbl.Location = New System.Drawing.Point(0, 0)
        Me.pnlImageLbl.Name = "pnlImageLbl"
        Me.pnlImageLbl.Size = New System.Drawing.Size(537, 662)
        Me.pnlImageLbl.TabIndex = 1
        '
        'lblNoMessage
        '
        Me.lblNoMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblNoMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNoMessage.ForeColor = System.Drawing.Color.Black
        Me.lblNoMessage.Location = New System.Drawing.Point(201, 439)
        Me.lblNoMessage.Name = "lblNoMessage"
        Me.lblNoMessage.Size = New System.Drawing.Size(210, 51)
        Me.lblNoMessage.TabIndex = 1
        Me.lblNoMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picNoMessage
        '
        Me.picNoMessage.Location = New System.Drawing.Point(222, 180)
        Me.picNoMessage.Name = "picNoMessage"
        Me.picNoMessage.Size = New System.Drawing.Size(121, 141)
        Me.picNoMessage.TabIndex = 0
        Me.picNoMessage.TabStop = False
        '
        'pnlDeviceUpdate
        '
        Me.pnlDeviceUpdate.BackColor = System.Drawing.Color.Transparent
        Me.pnlDeviceUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDeviceUpdate.Location = New System.Drawing.Point(0, 0)
        Me.pnlDeviceUpdate.Name = "pnlDeviceUpdate"
        Me.pnlDeviceUpdate.Size = New System.Drawing.Size(537, 662)
        Me.pnlDeviceUpdate.TabIndex = 3
        Me.pnlDeviceUpdate.Visible = False
        '
        'pnlNoCallLog
        '
        Me.pnlNoCallLog.Controls.Add(Me.lblNoRow)
        Me.pnlNoCallLog.DoubleBuffered = True
        Me.pnlNoCallLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNoCallLog.Location = New System.Drawing.Point(0, 0)
        Me.pnlNoCallLog.Name = "pnlNoCallLog"
        Me.pnlNoCallLog.Size = New System.Drawing.Size(537, 662)
        Me.pnlNoCallLog.TabIndex = 4
        Me.pnlNoCallLog.Visible = False
        '
        'lblNoRow
        '
        Me.lblNoRow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNoRow.AutoSize = True
        Me.lblNoRow.Font = New System.Drawing.Font("Microsoft YaHei UI", 13.0!)
        Me.lblNoRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblNoRow.Location = New System.Drawing.Point(0, 233)
        Me.lblNoRow.Margin = New System.Windows.Forms.Padding(0)
        Me.lblNoRow.Name = "lblNoRow"
        Me.lblNoRow.Size = New System.Drawing.Size(288, 25)
        Me.lblNoRow.TabIndex = 0
        Me.lblNoRow.Text = "The device lack some permissions."
        Me.lblNoRow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlLoadingFail
        '
        Me.pnlLoadingFail.Controls.Add(Me.picLoadingFailure)
        Me.pnlLoadingFail.Controls.Add(Me.btnRetry)
        Me.pnlLoadingFail.Controls.Add(Me.lblLoadingFailure)
        Me.pnlLoadingFail.Controls.Add(Me.picLoading)
        Me.pnlLoadingFail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLoadingFail.Location = New System.Drawing.Point(0, 0)
        Me.pnlLoadingFail.Name = "pnlLoadingFail"
        Me.pnlLoadingFail.Size = New System.Drawing.Size(537, 662)
        Me.pnlLoadingFail.TabIndex = 5
        Me.pnlLoadingFail.Visible = False
        '
        'picLoadingFailure
        '
        Me.picLoadingFailure.Image = Global.AirClient.My.Resources.Resources.ic_loading_failure
        Me.picLoadingFailure.Location = New System.Drawing.Point(218, 182)
        Me.picLoadingFailure.Name = "picLoadingFailure"
        Me.picLoadingFailure.Size = New System.Drawing.Size(100, 130)
        Me.picLoadingFailure.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLoadingFailure.TabIndex = 2
        Me.picLoadingFailure.TabStop = False
        '
        'btnRetry
        '
        Me.btnRetry.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnRetry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRetry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRetry.ForeColor = System.Drawing.Color.White
        Me.btnRetry.Location = New System.Drawing.Point(218, 442)
        Me.btnRetry.Name = "btnRetry"
        Me.btnRetry.Size = New System.Drawing.Size(100, 36)
        Me.btnRetry.TabIndex = 1
        Me.btnRetry.Text = "Retry"
        Me.btnRetry.UseVisualStyleBackColor = False
        '
        'lblLoadingFailure
        '
        Me.lblLoadingFailure.AutoSize = True
        Me.lblLoadingFailure.BackColor = System.Drawing.Color.Transparent
        Me.lblLoadingFailure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblLoadingFailure.Location = New System.Drawing.Point(206, 327)
        Me.lblLoadingFailure.MaximumSize = New System.Drawing.Size(300, 0)
        Me.lblLoadingFailure.MinimumSize = New System.Drawing.Size(0, 74)
        Me.lblLoadingFailure.Name = "lblLoadingFailure"
        Me.lblLoadingFailure.Size = New System.Drawing.Size(124, 74)
        Me.lblLoadingFailure.TabIndex = 3
        Me.lblLoadingFailure.Text = "Loading Failure"
        Me.lblLoadingFailure.tbTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'picLoading
        '
        Me.picLoading.BackColor = System.Drawing.Color.Transparent
        Me.picLoading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picLoading.Image = Nothing
        Me.picLoading.Location = New System.Drawing.Point(0, 0)
        Me.picLoading.Name = "picLoading"
        Me.picLoading.Size = New System.Drawing.Size(537, 662)
        Me.picLoading.TabIndex = 0
        Me.picLoading.TabStop = False
        Me.picLoading.Visible = False
        '
        'UcGuidanceBindingDevice1
        '
        Me.UcGuidanceBindingDevice1.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.UcGuidanceBindingDevice1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UcGuidanceBindingDevice1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcGuidanceBindingDevice1.Location = New System.Drawing.Point(280, 3)
        Me.UcGuidanceBindingDevice1.Name = "UcGuidanceBindingDevice1"
        Me.UcGuidanceBindingDevice1.Size = New System.Drawing.Size(537, 39)
        Me.UcGuidanceBindingDevice1.TabIndex = 4
        '
        'tlpTitle
        '
        Me.tlpTitle.BackColor = System.Drawing.Color.Transparent
        Me.tlpTitle.ColumnCount = 1
        Me.pnlMain.SetColumnSpan(Me.tlpTitle, 3)
        Me.tlpTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTitle.Controls.Add(Me.pnlPushTitle, 1, 0)
        Me.tlpTitle.Controls.Add(Me.pnlTool, 0, 0)
        Me.tlpTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTitle.Location = New System.Drawing.Point(3, 3)
        Me.tlpTitle.Name = "tlpTitle"
        Me.tlpTitle.RowCount = 1
        Me.tlpTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTitle.Size = New System.Drawing.Size(1061, 39)
        Me.tlpTitle.TabIndex = 5
        '
        'pnlPushTitle
        '
        Me.pnlPushTitle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlPushTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPushTitle.Location = New System.Drawing.Point(303, 3)
        Me.pnlPushTitle.Name = "pnlPushTitle"
        Me.pnlPushTitle.Size = New System.Drawing.Size(755, 33)
        Me.pnlPushTitle.TabIndex = 5
        Me.pnlPushTitle.Visible = False
        '
        'pnlTool
        '
        Me.pnlTool.BackColor = System.Drawing.Color.Transparent
        Me.pnlTool.Controls.Add(Me.btnRemove)
        Me.pnlTool.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTool.Location = New System.Drawing.Point(3, 3)
        Me.pnlTool.Name = "pnlTool"
        Me.pnlTool.Size = New System.Drawing.Size(294, 33)
        Me.pnlTool.TabIndex = 3
        '
        'btnRemove
        '
        Me.btnRemove.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnRemove.Enabled = False
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(80, 33)
        Me.btnRemove.TabIndex = 0
        Me.btnRemove.Text = "Clear"
        '
        'frmNotify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1067, 713)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmNotify"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMsgCenter"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlDatagridview.ResumeLayout(False)
        Me.pnlImageLbl.ResumeLayout(False)
        CType(Me.picNoMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNoCallLog.ResumeLayout(False)
        Me.pnlNoCallLog.PerformLayout()
        Me.pnlLoadingFail.ResumeLayout(False)
        Me.pnlLoadingFail.PerformLayout()
        CType(Me.picLoadingFailure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpTitle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlDevice As System.Windows.Forms.Panel
    Friend WithEvents pnlDatagridview As System.Windows.Forms.Panel
    Friend WithEvents pnlNotifyInfo As System.Windows.Forms.Panel
    Friend WithEvents pnlSplit As System.Windows.Forms.Panel
    Friend WithEvents pnlShowAllDevice As quameVik.Components.tbPanel
    Friend WithEvents pnlImageLbl As System.Windows.Forms.Panel
    Friend WithEvents lblNoMessage As System.Windows.Forms.Label
    Friend WithEvents picNoMessage As System.Windows.Forms.PictureBox
    Friend WithEvents pnlDeviceUpdate As System.Windows.Forms.Panel
    Friend WithEvents pnlNoCallLog As quameVik.Components.tbPanel
    Friend WithEvents lblNoRow As System.Windows.Forms.Label
    Friend WithEvents pnlLoadingFail As System.Windows.Forms.Panel
    Friend WithEvents picLoadingFailure As System.Windows.Forms.PictureBox
    Friend WithEvents btnRetry As quameVik.Components.tbButton
    Friend WithEvents lblLoadingFailure As tbMultilineLable
    Friend WithEvents picLoading As quameVik.Components.tbPictureBox
    Friend WithEvents UcGuidanceBindingDevice1 As ucGuidanceBindingDevice
    Friend WithEvents tlpTitle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlPushTitle As quameVik.Components.tbPanel
    Friend WithEvents pnlTool As quameVik.Components.tbPanel
    Friend WithEvents btnRemove As quameVik.Components.tbButton
End Class
