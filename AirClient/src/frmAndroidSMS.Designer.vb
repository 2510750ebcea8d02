Partial Class frmAndroidSMS
    Inherits frmAirBase

    'The controls that the SMS page's code uses, laid out plainly: the title bar, the push title and the
    'page (groups on the left, messages and the send box on the right, the state panels over them).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlContainer = New Components.tbPanel()
        Me.munSearch = New Components.tbContextMenuStrip(Me.components)
        Me.tsmiSearchCurrentGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSearchAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSearchContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.munExport = New Components.tbContextMenuStrip(Me.components)
        Me.tsmiExportToTxt = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportToExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportToTxtSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportToTxtAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportToExcelSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportToExcelAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlSendMessage = New Components.tbPanel()
        Me.rtxtSMSMessage = New tbRichTextBoxMenu()
        Me.pnlGroups = New System.Windows.Forms.Panel()
        Me.pnlNewMessage = New Components.tbPanel()
        Me.btnOk = New Components.tbButton()
        Me.picStep4 = New Components.tbPictureBox()
        Me.picStep1 = New Components.tbPictureBox()
        Me.btnNewMessage = New Components.tbButton()
        Me.pnlShowAllDevice = New Components.tbPanel()
        Me.pnlHasRowLoading = New System.Windows.Forms.Panel()
        Me.lblHasRowLoading = New System.Windows.Forms.Label()
        Me.picHasRowLoading = New PictureBox()
        Me.pnlFileEmpty = New Components.tbPanel()
        Me.lblNoMessage = New Label()
        Me.picNoMessage = New System.Windows.Forms.PictureBox()
        Me.pnlNoCallLog = New System.Windows.Forms.Panel()
        Me.pnlSplit = New System.Windows.Forms.Panel()
        Me.pnlDevice = New System.Windows.Forms.Panel()
        Me.pnlDeviceUpdate = New System.Windows.Forms.Panel()
        Me.pnlNoPermission = New System.Windows.Forms.Panel()
        Me.lblNoPermission = New tbMultilineLable()
        Me.picNoPermission = New System.Windows.Forms.PictureBox()
        Me.lblNoRow = New tbMultilineLable()
        Me.picNoSMS = New System.Windows.Forms.PictureBox()
        Me.picLoading = New Components.tbPictureBox()
        Me.pnlDelete = New Components.tbPanel()
        Me.Label1 = New Components.tbLabel()
        Me.UcGuidanceBindingDevice1 = New ucGuidanceBindingDevice()
        Me.pnlPushTitle = New Components.tbPanel()
        Me.tlpTitle = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTextLenght = New System.Windows.Forms.Label()
        Me.pnlDgv = New System.Windows.Forms.Panel()
        Me.txtSearchSMS = New Components.tbSearch()
        Me.picSearchSMSLoading = New System.Windows.Forms.PictureBox()
        Me.pnlNoSearchSMS = New System.Windows.Forms.Panel()
        Me.lblNoSearchSMS = New tbMultilineLable()
        Me.picNoSearchSMS = New System.Windows.Forms.PictureBox()
        Me.pnlSearchFailure = New System.Windows.Forms.Panel()
        Me.lblSearchFailure = New tbMultilineLable()
        Me.picSearchFailure = New System.Windows.Forms.PictureBox()
        Me.pnlLoadingFail = New System.Windows.Forms.Panel()
        Me.lblLoadingFailure = New tbMultilineLable()
        Me.picLoadingFailure = New System.Windows.Forms.PictureBox()
        Me.pnlTextSearch = New Components.tbPanel()
        Me.munEnter = New Components.tbContextMenuStrip(Me.components)
        Me.lblSendHotkey = New Components.tbLabel()
        Me.btnNoPermissionRetry = New quameVik.Components.tbButton()
        Me.btnNoSMSRetry = New quameVik.Components.tbButton()
        Me.btnBatchDelete = New quameVik.Components.tbButton()
        Me.btnCancelDelete = New quameVik.Components.tbButton()
        Me.btnAllDelete = New quameVik.Components.tbButton()
        Me.btnRemove = New quameVik.Components.tbButton()
        Me.btnFace = New quameVik.Components.tbButton()
        Me.btnSearchFailureReply = New quameVik.Components.tbButton()
        Me.btnRetry = New quameVik.Components.tbButton()
        Me.btnSend = New quameVik.Components.tbButton()
        Me.lstSMSMessage = New System.Windows.Forms.ListBox()
        Me.txtNewNumber = New System.Windows.Forms.TextBox()
        Me.munSearch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSearchCurrentGroup, Me.tsmiSearchAll, Me.tsmiSearchContact})
        Me.munExport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExportToTxt, Me.tsmiExportToExcel})
        Me.tsmiExportToTxt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExportToTxtSelected, Me.tsmiExportToTxtAll})
        Me.tsmiExportToExcel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExportToExcelSelected, Me.tsmiExportToExcelAll})
        Me.tlpMain.Name = "tlpMain"
        Me.pnlContainer.Name = "pnlContainer"
        Me.pnlSendMessage.Name = "pnlSendMessage"
        Me.rtxtSMSMessage.Name = "rtxtSMSMessage"
        Me.pnlGroups.Name = "pnlGroups"
        Me.pnlNewMessage.Name = "pnlNewMessage"
        Me.btnOk.Name = "btnOk"
        Me.picStep4.Name = "picStep4"
        Me.picStep1.Name = "picStep1"
        Me.btnNewMessage.Name = "btnNewMessage"
        Me.pnlShowAllDevice.Name = "pnlShowAllDevice"
        Me.pnlShowAllDevice.Visible = False
        Me.pnlHasRowLoading.Name = "pnlHasRowLoading"
        Me.lblHasRowLoading.Name = "lblHasRowLoading"
        Me.picHasRowLoading.Name = "picHasRowLoading"
        Me.pnlFileEmpty.Name = "pnlFileEmpty"
        Me.lblNoMessage.Name = "lblNoMessage"
        Me.picNoMessage.Name = "picNoMessage"
        Me.pnlNoCallLog.Name = "pnlNoCallLog"
        Me.pnlSplit.Name = "pnlSplit"
        Me.pnlDevice.Name = "pnlDevice"
        Me.pnlDeviceUpdate.Name = "pnlDeviceUpdate"
        Me.pnlNoPermission.Name = "pnlNoPermission"
        Me.lblNoPermission.Name = "lblNoPermission"
        Me.picNoPermission.Name = "picNoPermission"
        Me.lblNoRow.Name = "lblNoRow"
        Me.picNoSMS.Name = "picNoSMS"
        Me.picLoading.Name = "picLoading"
        Me.pnlDelete.Name = "pnlDelete"
        Me.Label1.Name = "Label1"
        Me.UcGuidanceBindingDevice1.Name = "UcGuidanceBindingDevice1"
        Me.pnlPushTitle.Name = "pnlPushTitle"
        Me.tlpTitle.Name = "tlpTitle"
        Me.lblTextLenght.Name = "lblTextLenght"
        Me.pnlDgv.Name = "pnlDgv"
        Me.txtSearchSMS.Name = "txtSearchSMS"
        Me.picSearchSMSLoading.Name = "picSearchSMSLoading"
        Me.pnlNoSearchSMS.Name = "pnlNoSearchSMS"
        Me.lblNoSearchSMS.Name = "lblNoSearchSMS"
        Me.picNoSearchSMS.Name = "picNoSearchSMS"
        Me.pnlSearchFailure.Name = "pnlSearchFailure"
        Me.lblSearchFailure.Name = "lblSearchFailure"
        Me.picSearchFailure.Name = "picSearchFailure"
        Me.pnlLoadingFail.Name = "pnlLoadingFail"
        Me.lblLoadingFailure.Name = "lblLoadingFailure"
        Me.picLoadingFailure.Name = "picLoadingFailure"
        Me.pnlTextSearch.Name = "pnlTextSearch"
        Me.lblSendHotkey.Name = "lblSendHotkey"
        Me.btnNoPermissionRetry.Name = "btnNoPermissionRetry"
        Me.btnNoSMSRetry.Name = "btnNoSMSRetry"
        Me.btnBatchDelete.Name = "btnBatchDelete"
        Me.btnCancelDelete.Name = "btnCancelDelete"
        Me.btnAllDelete.Name = "btnAllDelete"
        Me.btnRemove.Name = "btnRemove"
        Me.btnFace.Name = "btnFace"
        Me.btnSearchFailureReply.Name = "btnSearchFailureReply"
        Me.btnRetry.Name = "btnRetry"
        Me.btnSend.Name = "btnSend"
        Me.lstSMSMessage.Name = "lstSMSMessage"
        Me.lstSMSMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSMSMessage.FormattingEnabled = True
        Me.lstSMSMessage.IntegralHeight = False
        Me.lstSMSMessage.ItemHeight = 24
        Me.btnSend.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSend.Text = "Send"
        Me.btnFace.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnFace.Text = "Emoji"
        Me.btnNewMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNewMessage.Text = "New message"
        Me.txtSearchSMS.PromptText = "Search"
        Me.pnlDelete.Height = 32
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Width = 150
        Me.btnBatchDelete.Text = "Delete..."
        Me.btnRemove.Text = "Delete"
        Me.btnAllDelete.Text = "Delete conversation"
        Me.btnCancelDelete.Text = "Cancel"
        For Each btn In {Me.btnBatchDelete, Me.btnRemove, Me.btnAllDelete, Me.btnCancelDelete}
            btn.Dock = System.Windows.Forms.DockStyle.Left
            btn.Width = 130
            btn.Visible = btn Is Me.btnBatchDelete
        Next
        Me.pnlNewMessage.Height = 32
        Me.pnlNewMessage.Visible = False
        Me.txtNewNumber.Name = "txtNewNumber"
        Me.txtNewNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOk.Text = "OK"
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtSMSMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNewMessage.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHasRowLoading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFileEmpty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNoCallLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDeviceUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNoPermission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcGuidanceBindingDevice1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPushTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearchSMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNoSearchSMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSearchFailure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLoadingFail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGroups.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSplit.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSplit.Width = 1
        Me.pnlSendMessage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDelete.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tlpMain.RowCount = 3
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.pnlContainer, 0, 2)
        Me.tlpMain.Controls.Add(Me.pnlPushTitle, 0, 1)
        Me.tlpMain.Controls.Add(Me.tlpTitle, 0, 0)
        Me.pnlDgv.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstSMSMessage, Me.pnlLoadingFail, Me.pnlSearchFailure, Me.pnlNoSearchSMS, Me.pnlHasRowLoading, Me.pnlNewMessage, Me.pnlSendMessage})
        Me.pnlSendMessage.Controls.AddRange(New System.Windows.Forms.Control() {Me.rtxtSMSMessage, Me.btnSend, Me.btnFace, Me.lblSendHotkey, Me.lblTextLenght})
        Me.pnlContainer.Controls.AddRange(New System.Windows.Forms.Control() {Me.pnlDgv, Me.pnlDevice, Me.pnlDelete, Me.pnlSplit, Me.pnlShowAllDevice, Me.pnlGroups})
        Me.pnlNewMessage.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtNewNumber, Me.picStep1, Me.picStep4, Me.btnOk})
        Me.tlpTitle.ColumnCount = 2
        Me.tlpTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.tlpTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlTextSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTitle.Controls.Add(Me.btnNewMessage, 0, 0)
        Me.tlpTitle.Controls.Add(Me.pnlTextSearch, 1, 0)
        Me.pnlHasRowLoading.Controls.AddRange(New System.Windows.Forms.Control() {Me.picHasRowLoading, Me.lblHasRowLoading})
        Me.pnlDevice.Controls.AddRange(New System.Windows.Forms.Control() {Me.UcGuidanceBindingDevice1, Me.pnlNoPermission, Me.pnlDeviceUpdate, Me.pnlNoCallLog, Me.pnlFileEmpty, Me.picLoading})
        Me.pnlFileEmpty.Controls.AddRange(New System.Windows.Forms.Control() {Me.picNoMessage, Me.lblNoMessage})
        Me.pnlNoPermission.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnNoPermissionRetry, Me.picNoPermission, Me.lblNoPermission})
        Me.pnlNoCallLog.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnNoSMSRetry, Me.picNoSMS, Me.lblNoRow})
        Me.pnlDelete.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRemove, Me.btnAllDelete, Me.btnCancelDelete, Me.btnBatchDelete, Me.Label1})
        Me.pnlTextSearch.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtSearchSMS, Me.picSearchSMSLoading})
        Me.pnlNoSearchSMS.Controls.AddRange(New System.Windows.Forms.Control() {Me.picNoSearchSMS, Me.lblNoSearchSMS})
        Me.pnlSearchFailure.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSearchFailureReply, Me.picSearchFailure, Me.lblSearchFailure})
        Me.pnlLoadingFail.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRetry, Me.picLoadingFailure, Me.lblLoadingFailure})
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "frmAndroidSMS"
        Me.Text = "SMS"
    End Sub

    Friend WithEvents lstSMSMessage As System.Windows.Forms.ListBox
    Friend WithEvents txtNewNumber As System.Windows.Forms.TextBox
End Class
