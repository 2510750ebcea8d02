<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendFileByEmail
    Inherits frmAirBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendFileByEmail))
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.lblContent = New System.Windows.Forms.Label()
        Me.btnSend = New quameVik.Components.tbButton()
        Me.pbUpload = New quameVik.Components.tbControlBar()
        Me.ofdAttachments = New System.Windows.Forms.OpenFileDialog()
        Me.lblSendInfo = New System.Windows.Forms.Label()
        Me.picSuccess = New quameVik.Components.tbPictureBox()
        Me.pnlMain = New quameVik.Components.tbPanel()
        Me.lblSplit = New quameVik.Components.tbLabel()
        Me.TbLabel1 = New quameVik.Components.tbLabel()
        Me.picAttachment = New quameVik.Components.tbPictureBox()
        Me.lblAttachment = New System.Windows.Forms.LinkLabel()
        Me.pnlFile = New quameVik.Components.tbPanel()
        Me.btnRemove = New quameVik.Components.tbButton()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.lblSize = New System.Windows.Forms.Label()
        Me.lblSpeed = New System.Windows.Forms.Label()
        Me.picUploading = New quameVik.Components.tbPictureBox()
        Me.btnCancel = New quameVik.Components.tbButton()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlSuccess = New quameVik.Components.tbPanel()
        Me.btnNew = New quameVik.Components.tbButton()
        Me.lblSuccess = New System.Windows.Forms.Label()
        Me.picSending = New quameVik.Components.tbPictureBox()
        Me.lblStatus = New System.Windows.Forms.LinkLabel()
        Me.rtxtContent = New AirClient.tbRichTextBoxMenu()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.pnlContent = New quameVik.Components.tbPanel()
        Me.pnlWeb = New quameVik.Components.tbPanel()
        CType(Me.picSuccess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.picAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFile.SuspendLayout()
        CType(Me.picUploading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpMain.SuspendLayout()
        Me.pnlSuccess.SuspendLayout()
        CType(Me.picSending, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlContent.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTo
        '
        resources.ApplyResources(Me.lblTo, "lblTo")
        Me.lblTo.Name = "lblTo"
        '
        'lblSubject
        '
        resources.ApplyResources(Me.lblSubject, "lblSubject")
        Me.lblSubject.Name = "lblSubject"
        '
        'lblContent
        '
        resources.ApplyResources(Me.lblContent, "lblContent")
        Me.lblContent.Name = "lblContent"
        '
        'btnSend
        '
        resources.ApplyResources(Me.btnSend, "btnSend")
        Me.btnSend.BackColor = System.Drawing.Color.Transparent
        Me.btnSend.ForeColor = System.Drawing.Color.White
        Me.btnSend.Image = Global.AirClient.My.Resources.Resources.bg_common_btn
        Me.btnSend.Image_Down = Global.AirClient.My.Resources.Resources.bg_common_btn_down
        Me.btnSend.Image_Enter = Global.AirClient.My.Resources.Resources.bg_common_btn_enter
        Me.btnSend.Image_Focus = Nothing
        Me.btnSend.Name = "btnSend"
        '
        'pbUpload
        '
        resources.ApplyResources(Me.pbUpload, "pbUpload")
        Me.pbUpload.Border_Color = System.Drawing.Color.Black
        Me.pbUpload.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pbUpload.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbUpload.EndColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pbUpload.ForeColor = System.Drawing.Color.White
        Me.pbUpload.Image = Nothing
        Me.pbUpload.Name = "pbUpload"
        Me.pbUpload.StartColor = System.Drawing.Color.DarkBlue
        Me.pbUpload.TextPercent = 0.78R
        '
        'ofdAttachments
        '
        resources.ApplyResources(Me.ofdAttachments, "ofdAttachments")
        '
        'lblSendInfo
        '
        resources.ApplyResources(Me.lblSendInfo, "lblSendInfo")
        Me.lblSendInfo.Name = "lblSendInfo"
        '
        'picSuccess
        '
        Me.picSuccess.BackColor = System.Drawing.Color.Transparent
        Me.picSuccess.Image = Global.AirClient.My.Resources.Resources.sending_photo
        Me.picSuccess.Image_Enter = Nothing
        Me.picSuccess.Location = New System.Drawing.Point(96, 104)
        Me.picSuccess.Name = "picSuccess"
        Me.picSuccess.ShowInvalidate = True
        Me.picSuccess.Size = New System.Drawing.Size(64, 64)
        Me.picSuccess.State = quameVik.Components.ImageState.[Default]
        Me.picSuccess.TabIndex = 35
        Me.picSuccess.TabStop = False
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.Controls.Add(Me.lblSplit)
        Me.pnlMain.Controls.Add(Me.TbLabel1)
        Me.pnlMain.Controls.Add(Me.picAttachment)
        Me.pnlMain.Controls.Add(Me.lblAttachment)
        Me.pnlMain.Controls.Add(Me.pnlFile)
        Me.pnlMain.Controls.Add(Me.tlpMain)
        Me.pnlMain.Controls.Add(Me.rtxtContent)
        Me.pnlMain.Controls.Add(Me.txtSubject)
        Me.pnlMain.Controls.Add(Me.txtEmail)
        Me.pnlMain.Controls.Add(Me.lblContent)
        Me.pnlMain.Controls.Add(Me.lblTo)
        Me.pnlMain.Controls.Add(Me.lblSubject)
        resources.ApplyResources(Me.pnlMain, "pnlMain")
        Me.pnlMain.Image = CType(resources.GetObject("pnlMain.Image"), System.Drawing.Image)
        Me.pnlMain.Image_Alpha = 50
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.SizeMode = quameVik.Components.tbPanel.tbSizeMode.Fill
        '
        'lblSplit
        '
        Me.lblSplit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSplit, "lblSplit")
        Me.lblSplit.Image = CType(resources.GetObject("lblSplit.Image"), System.Drawing.Image)
        Me.lblSplit.Image_Alpha = 10
        Me.lblSplit.Name = "lblSplit"
        '
        'TbLabel1
        '
        Me.TbLabel1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.TbLabel1, "TbLabel1")
        Me.TbLabel1.Image = CType(resources.GetObject("TbLabel1.Image"), System.Drawing.Image)
        Me.TbLabel1.Image_Alpha = 10
        Me.TbLabel1.Name = "TbLabel1"
        '
        'picAttachment
        '
        Me.picAttachment.BackColor = System.Drawing.Color.Transparent
        Me.picAttachment.Image = Global.AirClient.My.Resources.Resources.ic_maintain
        Me.picAttachment.Image_Enter = Nothing
        resources.ApplyResources(Me.picAttachment, "picAttachment")
        Me.picAttachment.Name = "picAttachment"
        Me.picAttachment.ShowInvalidate = True
        Me.picAttachment.State = quameVik.Components.ImageState.[Default]
        Me.picAttachment.TabStop = False
        '
        'lblAttachment
        '
        Me.lblAttachment.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lblAttachment.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblAttachment, "lblAttachment")
        Me.lblAttachment.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblAttachment.LinkColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lblAttachment.Name = "lblAttachment"
        Me.lblAttachment.TabStop = True
        Me.lblAttachment.VisitedLinkColor = System.Drawing.Color.WhiteSmoke
        '
        'pnlFile
        '
        Me.pnlFile.BackColor = System.Drawing.Color.White
        Me.pnlFile.Controls.Add(Me.btnRemove)
        Me.pnlFile.Controls.Add(Me.lblFileName)
        Me.pnlFile.Controls.Add(Me.lblSize)
        Me.pnlFile.Controls.Add(Me.lblSpeed)
        Me.pnlFile.Controls.Add(Me.picUploading)
        Me.pnlFile.Controls.Add(Me.btnCancel)
        Me.pnlFile.Image = CType(resources.GetObject("pnlFile.Image"), System.Drawing.Image)
        Me.pnlFile.Image_Alpha = 100
        resources.ApplyResources(Me.pnlFile, "pnlFile")
        Me.pnlFile.Name = "pnlFile"
        Me.pnlFile.SizeMode = quameVik.Components.tbPanel.tbSizeMode.Fill
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.Transparent
        Me.btnRemove.Image = Global.AirClient.My.Resources.Resources.ic_close_def
        Me.btnRemove.Image_Down = Nothing
        Me.btnRemove.Image_Enter = Global.AirClient.My.Resources.Resources.ic_close_enter
        Me.btnRemove.Image_Focus = Nothing
        resources.ApplyResources(Me.btnRemove, "btnRemove")
        Me.btnRemove.Name = "btnRemove"
        '
        'lblFileName
        '
        resources.ApplyResources(Me.lblFileName, "lblFileName")
        Me.lblFileName.ForeColor = System.Drawing.Color.Gray
        Me.lblFileName.Name = "lblFileName"
        '
        'lblSize
        '
        resources.ApplyResources(Me.lblSize, "lblSize")
        Me.lblSize.ForeColor = System.Drawing.Color.Gray
        Me.lblSize.Name = "lblSize"
        '
        'lblSpeed
        '
        resources.ApplyResources(Me.lblSpeed, "lblSpeed")
        Me.lblSpeed.ForeColor = System.Drawing.Color.Gray
        Me.lblSpeed.Name = "lblSpeed"
        '
        'picUploading
        '
        Me.picUploading.BackColor = System.Drawing.Color.White
        Me.picUploading.Image = Global.AirClient.My.Resources.Resources.file_transfer_file
        Me.picUploading.Image_Enter = Nothing
        resources.ApplyResources(Me.picUploading, "picUploading")
        Me.picUploading.Name = "picUploading"
        Me.picUploading.ShowInvalidate = True
        Me.picUploading.State = quameVik.Components.ImageState.[Default]
        Me.picUploading.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.Image = Global.AirClient.My.Resources.Resources.ic_close_def
        Me.btnCancel.Image_Down = Nothing
        Me.btnCancel.Image_Enter = Global.AirClient.My.Resources.Resources.ic_close_enter
        Me.btnCancel.Image_Focus = Nothing
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        '
        'tlpMain
        '
        resources.ApplyResources(Me.tlpMain, "tlpMain")
        Me.tlpMain.Controls.Add(Me.pnlSuccess, 0, 1)
        Me.tlpMain.Name = "tlpMain"
        '
        'pnlSuccess
        '
        Me.pnlSuccess.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.Controls.Add(Me.btnSend)
        Me.pnlSuccess.Controls.Add(Me.lblSendInfo)
        Me.pnlSuccess.Controls.Add(Me.btnNew)
        Me.pnlSuccess.Controls.Add(Me.picSuccess)
        Me.pnlSuccess.Controls.Add(Me.lblSuccess)
        Me.pnlSuccess.Controls.Add(Me.picSending)
        Me.pnlSuccess.Controls.Add(Me.lblStatus)
        resources.ApplyResources(Me.pnlSuccess, "pnlSuccess")
        Me.pnlSuccess.Name = "pnlSuccess"
        Me.pnlSuccess.SizeMode = quameVik.Components.tbPanel.tbSizeMode.Fill
        '
        'btnNew
        '
        resources.ApplyResources(Me.btnNew, "btnNew")
        Me.btnNew.Image = Global.AirClient.My.Resources.Resources.bg_common_btn
        Me.btnNew.Image_Down = Global.AirClient.My.Resources.Resources.bg_common_btn_down
        Me.btnNew.Image_Enter = Global.AirClient.My.Resources.Resources.bg_common_btn_enter
        Me.btnNew.Image_Focus = Nothing
        Me.btnNew.Name = "btnNew"
        '
        'lblSuccess
        '
        resources.ApplyResources(Me.lblSuccess, "lblSuccess")
        Me.lblSuccess.Name = "lblSuccess"
        '
        'picSending
        '
        Me.picSending.BackColor = System.Drawing.Color.Transparent
        Me.picSending.Image = Global.AirClient.My.Resources.Resources.synchronizing
        Me.picSending.Image_Enter = Nothing
        Me.picSending.Location = New System.Drawing.Point(96, 104)
        Me.picSending.Name = "picSending"
        Me.picSending.ShowInvalidate = True
        Me.picSending.Size = New System.Drawing.Size(64, 64)
        Me.picSending.State = quameVik.Components.ImageState.[Default]
        Me.picSending.TabIndex = 34
        Me.picSending.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblStatus.LinkColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.TabStop = True
        Me.lblStatus.VisitedLinkColor = System.Drawing.Color.WhiteSmoke
        '
        'rtxtContent
        '
        resources.ApplyResources(Me.rtxtContent, "rtxtContent")
        Me.rtxtContent.Name = "rtxtContent"
        '
        'txtSubject
        '
        Me.txtSubject.BackColor = System.Drawing.Color.White
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtSubject, "txtSubject")
        Me.txtSubject.Name = "txtSubject"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.txtEmail.Name = "txtEmail"
        '
        'pnlContent
        '
        Me.pnlContent.Controls.Add(Me.pnlMain)
        Me.pnlContent.Controls.Add(Me.pbUpload)
        resources.ApplyResources(Me.pnlContent, "pnlContent")
        Me.pnlContent.Name = "pnlContent"
        Me.pnlContent.SizeMode = quameVik.Components.tbPanel.tbSizeMode.Fill
        '
        'pnlWeb
        '
        resources.ApplyResources(Me.pnlWeb, "pnlWeb")
        Me.pnlWeb.Name = "pnlWeb"
        '
        'frmSendFileByEmail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlWeb)
        Me.Controls.Add(Me.pnlContent)
        Me.DoubleBuffered = True
        Me.Name = "frmSendFileByEmail"
        Me.SizeMode = quameVik.Components.tbBaseGuiForm.tbSizeMode.Fill
        CType(Me.picSuccess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.picAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFile.ResumeLayout(False)
        CType(Me.picUploading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpMain.ResumeLayout(False)
        Me.pnlSuccess.ResumeLayout(False)
        CType(Me.picSending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlContent.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents lblContent As System.Windows.Forms.Label
    Friend WithEvents btnSend As quameVik.Components.tbButton
    Friend WithEvents pbUpload As quameVik.Components.tbControlBar
    Friend WithEvents ofdAttachments As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblSendInfo As System.Windows.Forms.Label
    Friend WithEvents picSuccess As quameVik.Components.tbPictureBox
    Friend WithEvents pnlMain As quameVik.Components.tbPanel
    Friend WithEvents lblSplit As quameVik.Components.tbLabel
    Friend WithEvents TbLabel1 As quameVik.Components.tbLabel
    Friend WithEvents picAttachment As quameVik.Components.tbPictureBox
    Friend WithEvents lblAttachment As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlFile As quameVik.Components.tbPanel
    Friend WithEvents btnRemove As quameVik.Components.tbButton
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
    Friend WithEvents picUploading As quameVik.Components.tbPictureBox
    Friend WithEvents btnCancel As quameVik.Components.tbButton
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlSuccess As quameVik.Components.tbPanel
    Friend WithEvents btnNew As quameVik.Components.tbButton
    Friend WithEvents lblSuccess As System.Windows.Forms.Label
    Friend WithEvents picSending As quameVik.Components.tbPictureBox
    Friend WithEvents lblStatus As System.Windows.Forms.LinkLabel
    Friend WithEvents rtxtContent As AirClient.tbRichTextBoxMenu
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents pnlContent As quameVik.Components.tbPanel
    Friend WithEvents pnlWeb As quameVik.Components.tbPanel

End Class
