<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits frmPngBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnMini = New quameVik.Components.tbButton()
        Me.btnClose = New quameVik.Components.tbButton()
        Me.cbAutoRun = New quameVik.Components.tbCheckBox()
        Me.cbxLanguage = New System.Windows.Forms.ComboBox()
        Me.cbxFileSendFailure = New System.Windows.Forms.ComboBox()
        Me.Label1 = New quameVik.Components.tbLabel()
        Me.lblFilePath = New quameVik.Components.tbLabel()
        Me.lblImagePath = New quameVik.Components.tbLabel()
        Me.lblLanguage = New quameVik.Components.tbLabel()
        Me.lblFileSendFailure = New quameVik.Components.tbLabel()
        Me.lblShowOrder = New quameVik.Components.tbLabel()
        Me.lblSortOrder = New quameVik.Components.tbLabel()
        Me.cbxShowOrder = New System.Windows.Forms.ComboBox()
        Me.cbxSortOrder = New System.Windows.Forms.ComboBox()
        Me.btnImagePath = New quameVik.Components.tbButton()
        Me.btnFilePath = New quameVik.Components.tbButton()
        Me.txtImagePath = New quameVik.Components.tbTextBox()
        Me.txtFilePath = New quameVik.Components.tbTextBox()
        Me.pnlSettings = New System.Windows.Forms.Panel()
        Me.TbLabel1 = New quameVik.Components.tbLabel()
        Me.btnSettings = New quameVik.Components.tbRadioButton()
        Me.btnTrust = New quameVik.Components.tbRadioButton()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.cbCloseAirMirror = New System.Windows.Forms.ComboBox()
        Me.lblCloseAirMirror = New quameVik.Components.tbLabel()
        Me.btnNotifySetting = New quameVik.Components.tbRadioButton()
        Me.pnlNotifySetting = New quameVik.Components.tbPanel()
        Me.cbNoShowSMSContent = New quameVik.Components.tbCheckBox()
        Me.cbFullScreen = New quameVik.Components.tbCheckBox()
        Me.lblSMSCloseTime = New quameVik.Components.tbLabel()
        Me.cbxSMSCloseTime = New System.Windows.Forms.ComboBox()
        Me.lblNotifyCloseTime = New quameVik.Components.tbLabel()
        Me.cbxNotifyCloseTime = New System.Windows.Forms.ComboBox()
        Me.cbClickNotifyOpenVNC = New quameVik.Components.tbCheckBox()
        Me.lblNoDisturbance = New quameVik.Components.tbLabel()
        Me.cbNoDisturbance = New quameVik.Components.tbCheckBox()
        Me.lblNoDisturbanceMessage = New quameVik.Components.tbLabel()
        Me.Label8 = New quameVik.Components.tbLabel()
        Me.lblNotify = New quameVik.Components.tbLabel()
        Me.cbOpenNotifyVoice = New quameVik.Components.tbCheckBox()
        Me.cbShowUnreadNotifyCount = New quameVik.Components.tbCheckBox()
        Me.uctTrust = New AirClient.ucTrust()
        Me.TbLabel2 = New quameVik.Components.tbLabel()
        Me.txtBackupFolder = New quameVik.Components.tbTextBox()
        Me.lblBackupFolder = New quameVik.Components.tbLabel()
        Me.btnBackupFolder = New quameVik.Components.tbButton()
        Me.chkSpellCheck = New quameVik.Components.tbCheckBox()
        Me.btnAbout = New quameVik.Components.tbRadioButton()
        Me.pnlAbout = New System.Windows.Forms.Panel()
        Me.pnlSettings.SuspendLayout()
        Me.pnlNotifySetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnMini
        '
        Me.btnMini.Enabled = True
        Me.btnMini.Location = New System.Drawing.Point(349, 23)
        Me.btnMini.Name = "btnMini"
        Me.btnMini.ShowFocusRect = True
        Me.btnMini.Size = New System.Drawing.Size(12, 12)
        Me.btnMini.Style.AlwaysHoverImage = True
        Me.btnMini.Style.BackImage = Global.AirClient.My.Resources.Resources.setting_min
        Me.btnMini.Style.BackImage_MouseOver = Global.AirClient.My.Resources.Resources.setting_min_active
        Me.btnMini.Style.BackImage_Pressed = Global.AirClient.My.Resources.Resources.setting_min_active
        Me.btnMini.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.Enabled = True
        Me.btnClose.Location = New System.Drawing.Point(367, 23)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.ShowFocusRect = True
        Me.btnClose.Size = New System.Drawing.Size(12, 12)
        Me.btnClose.Style.AlwaysHoverImage = True
        Me.btnClose.Style.BackImage = Global.AirClient.My.Resources.Resources.setting_close
        Me.btnClose.Style.BackImage_MouseOver = Global.AirClient.My.Resources.Resources.setting_close_active
        Me.btnClose.Style.BackImage_Pressed = Global.AirClient.My.Resources.Resources.setting_close_active
        Me.btnClose.TabIndex = 3
        '
        'cbAutoRun
        '
        Me.cbAutoRun.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbAutoRun.BackColor = System.Drawing.Color.Transparent
        Me.cbAutoRun.ForeColor = System.Drawing.Color.Black
        Me.cbAutoRun.Location = New System.Drawing.Point(10, 200)
        Me.cbAutoRun.Name = "cbAutoRun"
        Me.cbAutoRun.ShowFocusRect = False
        Me.cbAutoRun.Size = New System.Drawing.Size(332, 20)
        Me.cbAutoRun.Style.ForeColor = System.Drawing.Color.Black
        Me.cbAutoRun.Style.ForeColor_MouseOver = System.Drawing.Color.Black
        Me.cbAutoRun.Style.ForeColor_Pressed = System.Drawing.Color.Black
        Me.cbAutoRun.Style.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbAutoRun.TabIndex = 5
        Me.cbAutoRun.Text = "Run at startup"
        Me.cbAutoRun.TextAlignStyle = System.Drawing.ContentAlignment.TopLeft
        '
        'cbxLanguage
        '
        Me.cbxLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxLanguage.Location = New System.Drawing.Point(10, 98)
        Me.cbxLanguage.Name = "cbxLanguage"
        Me.cbxLanguage.Size = New System.Drawing.Size(150, 20)
        Me.cbxLanguage.TabIndex = 6
        '
        'cbxFileSendFailure
        '
        Me.cbxFileSendFailure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxFileSendFailure.Location = New System.Drawing.Point(461, 193)
        Me.cbxFileSendFailure.Name = "cbxFileSendFailure"
        Me.cbxFileSendFailure.Items.AddRange(New Object() {"Ask me", "Send it offline", "Don't send it offline"})
        Me.cbxFileSendFailure.Tag = "cbxFileSendFailure"
        Me.cbxFileSendFailure.Size = New System.Drawing.Size(150, 20)
        Me.cbxFileSendFailure.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.Label1.Location = New System.Drawing.Point(10, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 24)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Image path"
        Me.Label1.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFilePath
        '
        Me.lblFilePath.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblFilePath.Location = New System.Drawing.Point(461, 105)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(100, 24)
        Me.lblFilePath.TabIndex = 9
        Me.lblFilePath.Text = "File path"
        Me.lblFilePath.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblImagePath
        '
        Me.lblImagePath.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblImagePath.Location = New System.Drawing.Point(461, 47)
        Me.lblImagePath.Name = "lblImagePath"
        Me.lblImagePath.Size = New System.Drawing.Size(100, 24)
        Me.lblImagePath.TabIndex = 10
        Me.lblImagePath.Text = "Image path"
        Me.lblImagePath.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLanguage
        '
        Me.lblLanguage.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblLanguage.Location = New System.Drawing.Point(10, 67)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(100, 24)
        Me.lblLanguage.TabIndex = 11
        Me.lblLanguage.Text = "Language"
        Me.lblLanguage.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFileSendFailure
        '
        Me.lblFileSendFailure.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblFileSendFailure.Location = New System.Drawing.Point(461, 165)
        Me.lblFileSendFailure.Name = "lblFileSendFailure"
        Me.lblFileSendFailure.Size = New System.Drawing.Size(150, 24)
        Me.lblFileSendFailure.TabIndex = 12
        Me.lblFileSendFailure.Text = "Handle file send failure"
        Me.lblFileSendFailure.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblShowOrder
        '
        Me.lblShowOrder.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblShowOrder.Location = New System.Drawing.Point(461, 225)
        Me.lblShowOrder.Name = "lblShowOrder"
        Me.lblShowOrder.Size = New System.Drawing.Size(95, 24)
        Me.lblShowOrder.TabIndex = 13
        Me.lblShowOrder.Text = "Show order"
        Me.lblShowOrder.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSortOrder
        '
        Me.lblSortOrder.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblSortOrder.Location = New System.Drawing.Point(661, 225)
        Me.lblSortOrder.Name = "lblSortOrder"
        Me.lblSortOrder.Size = New System.Drawing.Size(100, 24)
        Me.lblSortOrder.TabIndex = 14
        Me.lblSortOrder.Text = "Sort order"
        Me.lblSortOrder.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxShowOrder
        '
        Me.cbxShowOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxShowOrder.Location = New System.Drawing.Point(461, 253)
        Me.cbxShowOrder.Name = "cbxShowOrder"
        Me.cbxShowOrder.Items.AddRange(New Object() {"Name Surname", "Surname Name"})
        Me.cbxShowOrder.Tag = "cbxShowOrder"
        Me.cbxShowOrder.Size = New System.Drawing.Size(120, 20)
        Me.cbxShowOrder.TabIndex = 15
        '
        'cbxSortOrder
        '
        Me.cbxSortOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSortOrder.Location = New System.Drawing.Point(661, 253)
        Me.cbxSortOrder.Name = "cbxSortOrder"
        Me.cbxSortOrder.Items.AddRange(New Object() {"Name Surname", "Surname Name"})
        Me.cbxSortOrder.Tag = "cbxSortOrder"
        Me.cbxSortOrder.Size = New System.Drawing.Size(150, 20)
        Me.cbxSortOrder.TabIndex = 16
        '
        'btnImagePath
        '
        Me.btnImagePath.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!)
        Me.btnImagePath.Location = New System.Drawing.Point(733, 75)
        Me.btnImagePath.Name = "btnImagePath"
        Me.btnImagePath.ShowFocusRect = True
        Me.btnImagePath.Size = New System.Drawing.Size(39, 23)
        Me.btnImagePath.Style.AlwaysHoverImage = True
        Me.btnImagePath.Style.BackImage = Global.AirClient.My.Resources.Resources.btn_green_small
        Me.btnImagePath.Style.BackImage_MouseOver = Global.AirClient.My.Resources.Resources.btn_green_small_active
        Me.btnImagePath.Style.BackImage_Pressed = Global.AirClient.My.Resources.Resources.btn_green_small_active
        Me.btnImagePath.TabIndex = 18
        Me.btnImagePath.Text = "..."
        Me.btnImagePath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFilePath
        '
        Me.btnFilePath.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!)
        Me.btnFilePath.Location = New System.Drawing.Point(733, 133)
        Me.btnFilePath.Name = "btnFilePath"
        Me.btnFilePath.ShowFocusRect = True
        Me.btnFilePath.Size = New System.Drawing.Size(39, 23)
        Me.btnFilePath.Style.AlwaysHoverImage = True
        Me.btnFilePath.Style.BackImage = Global.AirClient.My.Resources.Resources.btn_green_small
        Me.btnFilePath.Style.BackImage_MouseOver = Global.AirClient.My.Resources.Resources.btn_green_small_active
        Me.btnFilePath.Style.BackImage_Pressed = Global.AirClient.My.Resources.Resources.btn_green_small_active
        Me.btnFilePath.TabIndex = 19
        Me.btnFilePath.Text = "..."
        Me.btnFilePath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtImagePath
        '
        Me.txtImagePath.BackColor = System.Drawing.Color.White
        Me.txtImagePath.Location = New System.Drawing.Point(461, 75)
        Me.txtImagePath.Name = "txtImagePath"
        Me.txtImagePath.Tag = quameVik.Android.AirModelKey.ImageDownloadPath
        Me.txtImagePath.ReadOnly = quameVik.Components.tbTextBox.ReadOnlyType.NotReadOnly
        Me.txtImagePath.Size = New System.Drawing.Size(265, 22)
        Me.txtImagePath.PasswordChar = ""
        Me.txtImagePath.TabIndex = 20
        '
        'txtFilePath
        '
        Me.txtFilePath.BackColor = System.Drawing.Color.White
        Me.txtFilePath.Location = New System.Drawing.Point(461, 133)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Tag = quameVik.Android.AirModelKey.FileDownloadPath
        Me.txtFilePath.ReadOnly = quameVik.Components.tbTextBox.ReadOnlyType.NotReadOnly
        Me.txtFilePath.Size = New System.Drawing.Size(265, 22)
        Me.txtFilePath.PasswordChar = ""
        Me.txtFilePath.TabIndex = 21
        '
        'pnlSettings
        '
        Me.pnlSettings.BackColor = System.Drawing.Color.White
        Me.pnlSettings.Controls.Add(Me.TbLabel1)
        Me.pnlSettings.Controls.Add(Me.btnSettings)
        Me.pnlSettings.Controls.Add(Me.btnTrust)
        Me.pnlSettings.Controls.Add(Me.pnlTop)
        Me.pnlSettings.Controls.Add(Me.btnNotifySetting)
        Me.pnlSettings.Controls.Add(Me.cbAutoRun)
        Me.pnlSettings.Location = New System.Drawing.Point(37, 37)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.Size = New System.Drawing.Size(400, 370)
        Me.pnlSettings.TabIndex = 23
        '
        'TbLabel1
        '
        Me.TbLabel1.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TbLabel1.ForeColor = System.Drawing.Color.Gray
        Me.TbLabel1.Location = New System.Drawing.Point(10, 186)
        Me.TbLabel1.Name = "TbLabel1"
        Me.TbLabel1.Size = New System.Drawing.Size(332, 20)
        Me.TbLabel1.Style.ForeColor = System.Drawing.Color.Gray
        Me.TbLabel1.TabIndex = 30
        Me.TbLabel1.TextAlignStyle = System.Drawing.ContentAlignment.TopLeft
        '
        'btnSettings
        '
        Me.btnSettings.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.btnSettings.Checked = True
        Me.btnSettings.CheckedInitImage = Nothing
        Me.btnSettings.Location = New System.Drawing.Point(294, 51)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Text = "Settings"
        Me.btnSettings.ShowFocusRect = True
        Me.btnSettings.Size = New System.Drawing.Size(100, 100)
        Me.btnSettings.Style.BackImage = Global.AirClient.My.Resources.Resources.btn_settings_normal
        Me.btnSettings.Style.BackImage_MouseOver = Global.AirClient.My.Resources.Resources.btn_settings_checked
        Me.btnSettings.Style.BackImage_Pressed = Global.AirClient.My.Resources.Resources.btn_settings_checked
        Me.btnSettings.Style.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSettings.TabIndex = 29
        Me.btnSettings.UncheckedInitImage = Nothing
        '
        'btnTrust
        '
        Me.btnTrust.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.btnTrust.Checked = False
        Me.btnTrust.CheckedInitImage = Nothing
        Me.btnTrust.Location = New System.Drawing.Point(17, 51)
        Me.btnTrust.Name = "btnTrust"
        Me.btnTrust.Text = "Trusted phones"
        Me.btnTrust.ShowFocusRect = True
        Me.btnTrust.Size = New System.Drawing.Size(100, 100)
        Me.btnTrust.Style.BackImage = Global.AirClient.My.Resources.Resources.btn_trust_normal
        Me.btnTrust.Style.BackImage_MouseOver = Global.AirClient.My.Resources.Resources.btn_trust_checked
        Me.btnTrust.Style.BackImage_Pressed = Global.AirClient.My.Resources.Resources.btn_trust_checked
        Me.btnTrust.Style.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTrust.TabIndex = 28
        Me.btnTrust.UncheckedInitImage = Nothing
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(400, 30)
        Me.pnlTop.TabIndex = 27
        '
        'cbCloseAirMirror
        '
        Me.cbCloseAirMirror.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCloseAirMirror.Location = New System.Drawing.Point(461, 313)
        Me.cbCloseAirMirror.Name = "cbCloseAirMirror"
        Me.cbCloseAirMirror.Items.AddRange(New Object() {"Ask me", "Keep AirMirror open", "Close AirMirror"})
        Me.cbCloseAirMirror.Tag = "cbCloseAirMirror"
        Me.cbCloseAirMirror.Size = New System.Drawing.Size(332, 20)
        Me.cbCloseAirMirror.TabIndex = 23
        '
        'lblCloseAirMirror
        '
        Me.lblCloseAirMirror.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblCloseAirMirror.ForeColor = System.Drawing.Color.Black
        Me.lblCloseAirMirror.Location = New System.Drawing.Point(461, 285)
        Me.lblCloseAirMirror.Name = "lblCloseAirMirror"
        Me.lblCloseAirMirror.Size = New System.Drawing.Size(144, 24)
        Me.lblCloseAirMirror.Style.ForeColor = System.Drawing.Color.Black
        Me.lblCloseAirMirror.TabIndex = 22
        Me.lblCloseAirMirror.Text = "Close AirMirror"
        Me.lblCloseAirMirror.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnNotifySetting
        '
        Me.btnNotifySetting.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.btnNotifySetting.Checked = False
        Me.btnNotifySetting.CheckedInitImage = Nothing
        Me.btnNotifySetting.Location = New System.Drawing.Point(156, 51)
        Me.btnNotifySetting.Name = "btnNotifySetting"
        Me.btnNotifySetting.Text = "Notifications"
        Me.btnNotifySetting.ShowFocusRect = True
        Me.btnNotifySetting.Size = New System.Drawing.Size(100, 100)
        Me.btnNotifySetting.Style.BackImage = Global.AirClient.My.Resources.Resources.btn_notify_normal
        Me.btnNotifySetting.Style.BackImage_MouseOver = Global.AirClient.My.Resources.Resources.btn_notify_checked
        Me.btnNotifySetting.Style.BackImage_Pressed = Global.AirClient.My.Resources.Resources.btn_notify_checked
        Me.btnNotifySetting.Style.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNotifySetting.TabIndex = 26
        Me.btnNotifySetting.UncheckedInitImage = Nothing
        '
        'pnlNotifySetting
        '
        Me.pnlNotifySetting.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.pnlNotifySetting.BackColor_MouseOver = System.Drawing.Color.Empty
        Me.pnlNotifySetting.Controls.Add(Me.cbNoShowSMSContent)
        Me.pnlNotifySetting.Controls.Add(Me.cbFullScreen)
        Me.pnlNotifySetting.Controls.Add(Me.lblSMSCloseTime)
        Me.pnlNotifySetting.Controls.Add(Me.cbxSMSCloseTime)
        Me.pnlNotifySetting.Controls.Add(Me.lblNotifyCloseTime)
        Me.pnlNotifySetting.Controls.Add(Me.cbxNotifyCloseTime)
        Me.pnlNotifySetting.Controls.Add(Me.cbClickNotifyOpenVNC)
        Me.pnlNotifySetting.Controls.Add(Me.lblNoDisturbance)
        Me.pnlNotifySetting.Controls.Add(Me.cbNoDisturbance)
        Me.pnlNotifySetting.Controls.Add(Me.lblNoDisturbanceMessage)
        Me.pnlNotifySetting.Controls.Add(Me.Label8)
        Me.pnlNotifySetting.Controls.Add(Me.lblNotify)
        Me.pnlNotifySetting.Controls.Add(Me.cbOpenNotifyVoice)
        Me.pnlNotifySetting.Controls.Add(Me.cbShowUnreadNotifyCount)
        Me.pnlNotifySetting.AutoScroll = True
        Me.pnlNotifySetting.Location = New System.Drawing.Point(451, 37)
        Me.pnlNotifySetting.Name = "pnlNotifySetting"
        Me.pnlNotifySetting.Visible = False
        Me.pnlNotifySetting.Size = New System.Drawing.Size(400, 550)
        Me.pnlNotifySetting.TabIndex = 14
        '
        'cbNoShowSMSContent
        '
        Me.cbNoShowSMSContent.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbNoShowSMSContent.Location = New System.Drawing.Point(10, 519)
        Me.cbNoShowSMSContent.Name = "cbNoShowSMSContent"
        Me.cbNoShowSMSContent.ShowFocusRect = False
        Me.cbNoShowSMSContent.Size = New System.Drawing.Size(143, 20)
        Me.cbNoShowSMSContent.Style.ForeColor = System.Drawing.Color.Black
        Me.cbNoShowSMSContent.Style.ForeColor_MouseOver = System.Drawing.Color.Black
        Me.cbNoShowSMSContent.Style.ForeColor_Pressed = System.Drawing.Color.Black
        Me.cbNoShowSMSContent.Style.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbNoShowSMSContent.TabIndex = 16
        Me.cbNoShowSMSContent.Text = "Hide SMS content"
        Me.cbNoShowSMSContent.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbFullScreen
        '
        Me.cbFullScreen.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbFullScreen.Location = New System.Drawing.Point(10, 428)
        Me.cbFullScreen.Name = "cbFullScreen"
        Me.cbFullScreen.ShowFocusRect = False
        Me.cbFullScreen.Size = New System.Drawing.Size(143, 20)
        Me.cbFullScreen.Style.ForeColor = System.Drawing.Color.Black
        Me.cbFullScreen.Style.ForeColor_MouseOver = System.Drawing.Color.Black
        Me.cbFullScreen.Style.ForeColor_Pressed = System.Drawing.Color.Black
        Me.cbFullScreen.Style.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbFullScreen.TabIndex = 15
        Me.cbFullScreen.Text = "Full screen Notify"
        Me.cbFullScreen.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSMSCloseTime
        '
        Me.lblSMSCloseTime.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblSMSCloseTime.ForeColor = System.Drawing.Color.Black
        Me.lblSMSCloseTime.Location = New System.Drawing.Point(10, 359)
        Me.lblSMSCloseTime.Name = "lblSMSCloseTime"
        Me.lblSMSCloseTime.Size = New System.Drawing.Size(180, 27)
        Me.lblSMSCloseTime.Style.ForeColor = System.Drawing.Color.Black
        Me.lblSMSCloseTime.TabIndex = 13
        Me.lblSMSCloseTime.Text = "SMS message will be closed after"
        Me.lblSMSCloseTime.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxSMSCloseTime
        '
        Me.cbxSMSCloseTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSMSCloseTime.Location = New System.Drawing.Point(10, 389)
        Me.cbxSMSCloseTime.Name = "cbxSMSCloseTime"
        Me.cbxSMSCloseTime.Items.AddRange(New Object() {"5 seconds", "10 seconds", "30 seconds", "Never"})
        Me.cbxSMSCloseTime.Tag = "cbxSMSCloseTime"
        Me.cbxSMSCloseTime.Size = New System.Drawing.Size(120, 20)
        Me.cbxSMSCloseTime.TabIndex = 16
        '
        'lblNotifyCloseTime
        '
        Me.lblNotifyCloseTime.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblNotifyCloseTime.ForeColor = System.Drawing.Color.Black
        Me.lblNotifyCloseTime.Location = New System.Drawing.Point(10, 290)
        Me.lblNotifyCloseTime.Name = "lblNotifyCloseTime"
        Me.lblNotifyCloseTime.Size = New System.Drawing.Size(165, 27)
        Me.lblNotifyCloseTime.Style.ForeColor = System.Drawing.Color.Black
        Me.lblNotifyCloseTime.TabIndex = 11
        Me.lblNotifyCloseTime.Text = "Notify will be closed after"
        Me.lblNotifyCloseTime.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxNotifyCloseTime
        '
        Me.cbxNotifyCloseTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxNotifyCloseTime.Location = New System.Drawing.Point(10, 320)
        Me.cbxNotifyCloseTime.Name = "cbxNotifyCloseTime"
        Me.cbxNotifyCloseTime.Items.AddRange(New Object() {"5 seconds", "10 seconds", "30 seconds", "Never"})
        Me.cbxNotifyCloseTime.Tag = "cbxNotifyCloseTime"
        Me.cbxNotifyCloseTime.Size = New System.Drawing.Size(120, 20)
        Me.cbxNotifyCloseTime.TabIndex = 14
        '
        'cbClickNotifyOpenVNC
        '
        Me.cbClickNotifyOpenVNC.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbClickNotifyOpenVNC.DisabledColor = System.Drawing.Color.Gray
        Me.cbClickNotifyOpenVNC.Location = New System.Drawing.Point(10, 231)
        Me.cbClickNotifyOpenVNC.Name = "cbClickNotifyOpenVNC"
        Me.cbClickNotifyOpenVNC.ShowFocusRect = False
        Me.cbClickNotifyOpenVNC.Size = New System.Drawing.Size(320, 20)
        Me.cbClickNotifyOpenVNC.Style.ForeColor = System.Drawing.Color.Black
        Me.cbClickNotifyOpenVNC.Style.ForeColor_MouseOver = System.Drawing.Color.Black
        Me.cbClickNotifyOpenVNC.Style.ForeColor_Pressed = System.Drawing.Color.Black
        Me.cbClickNotifyOpenVNC.Style.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbClickNotifyOpenVNC.TabIndex = 13
        Me.cbClickNotifyOpenVNC.Text = "Click notification will try opening AirMirror"
        Me.cbClickNotifyOpenVNC.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNoDisturbance
        '
        Me.lblNoDisturbance.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblNoDisturbance.ForeColor = System.Drawing.Color.Black
        Me.lblNoDisturbance.Location = New System.Drawing.Point(10, 17)
        Me.lblNoDisturbance.Name = "lblNoDisturbance"
        Me.lblNoDisturbance.Size = New System.Drawing.Size(175, 24)
        Me.lblNoDisturbance.Style.ForeColor = System.Drawing.Color.Black
        Me.lblNoDisturbance.TabIndex = 11
        Me.lblNoDisturbance.Text = "No disturbance Mode"
        Me.lblNoDisturbance.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbNoDisturbance
        '
        Me.cbNoDisturbance.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbNoDisturbance.DisabledColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cbNoDisturbance.Location = New System.Drawing.Point(10, 48)
        Me.cbNoDisturbance.Name = "cbNoDisturbance"
        Me.cbNoDisturbance.ShowFocusRect = False
        Me.cbNoDisturbance.Size = New System.Drawing.Size(320, 20)
        Me.cbNoDisturbance.Style.ForeColor = System.Drawing.Color.Black
        Me.cbNoDisturbance.Style.ForeColor_MouseOver = System.Drawing.Color.Black
        Me.cbNoDisturbance.Style.ForeColor_Pressed = System.Drawing.Color.Black
        Me.cbNoDisturbance.Style.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbNoDisturbance.TabIndex = 10
        Me.cbNoDisturbance.Text = "Don't disturb me when there is Android control"
        Me.cbNoDisturbance.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNoDisturbanceMessage
        '
        Me.lblNoDisturbanceMessage.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblNoDisturbanceMessage.ForeColor = System.Drawing.Color.Black
        Me.lblNoDisturbanceMessage.Location = New System.Drawing.Point(10, 81)
        Me.lblNoDisturbanceMessage.Name = "lblNoDisturbanceMessage"
        Me.lblNoDisturbanceMessage.Size = New System.Drawing.Size(120, 24)
        Me.lblNoDisturbanceMessage.Style.ForeColor = System.Drawing.Color.Black
        Me.lblNoDisturbanceMessage.TabIndex = 12
        Me.lblNoDisturbanceMessage.Text = "Notifications:"
        Me.lblNoDisturbanceMessage.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(10, 403)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(180, 24)
        Me.Label8.Style.ForeColor = System.Drawing.Color.Black
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Full screen Notify"
        Me.Label8.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNotify
        '
        Me.lblNotify.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblNotify.ForeColor = System.Drawing.Color.Black
        Me.lblNotify.Location = New System.Drawing.Point(10, 142)
        Me.lblNotify.Name = "lblNotify"
        Me.lblNotify.Size = New System.Drawing.Size(180, 25)
        Me.lblNotify.Style.ForeColor = System.Drawing.Color.Black
        Me.lblNotify.TabIndex = 11
        Me.lblNotify.Text = "Notify"
        Me.lblNotify.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbOpenNotifyVoice
        '
        Me.cbOpenNotifyVoice.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbOpenNotifyVoice.DisabledColor = System.Drawing.Color.Gray
        Me.cbOpenNotifyVoice.Location = New System.Drawing.Point(10, 197)
        Me.cbOpenNotifyVoice.Name = "cbOpenNotifyVoice"
        Me.cbOpenNotifyVoice.ShowFocusRect = False
        Me.cbOpenNotifyVoice.Size = New System.Drawing.Size(320, 20)
        Me.cbOpenNotifyVoice.Style.ForeColor = System.Drawing.Color.Black
        Me.cbOpenNotifyVoice.Style.ForeColor_MouseOver = System.Drawing.Color.Black
        Me.cbOpenNotifyVoice.Style.ForeColor_Pressed = System.Drawing.Color.Black
        Me.cbOpenNotifyVoice.Style.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbOpenNotifyVoice.TabIndex = 9
        Me.cbOpenNotifyVoice.Text = "Open notification voices when Android controll"
        Me.cbOpenNotifyVoice.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbShowUnreadNotifyCount
        '
        Me.cbShowUnreadNotifyCount.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbShowUnreadNotifyCount.DisabledColor = System.Drawing.Color.Gray
        Me.cbShowUnreadNotifyCount.Location = New System.Drawing.Point(10, 167)
        Me.cbShowUnreadNotifyCount.Name = "cbShowUnreadNotifyCount"
        Me.cbShowUnreadNotifyCount.ShowFocusRect = False
        Me.cbShowUnreadNotifyCount.Size = New System.Drawing.Size(320, 20)
        Me.cbShowUnreadNotifyCount.Style.ForeColor = System.Drawing.Color.Black
        Me.cbShowUnreadNotifyCount.Style.ForeColor_MouseOver = System.Drawing.Color.Black
        Me.cbShowUnreadNotifyCount.Style.ForeColor_Pressed = System.Drawing.Color.Black
        Me.cbShowUnreadNotifyCount.Style.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbShowUnreadNotifyCount.TabIndex = 8
        Me.cbShowUnreadNotifyCount.Text = "Show the number of unread notification"
        Me.cbShowUnreadNotifyCount.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uctTrust
        '
        Me.uctTrust.Location = New System.Drawing.Point(451, 37)
        Me.uctTrust.Name = "uctTrust"
        Me.uctTrust.Visible = False
        Me.uctTrust.Size = New System.Drawing.Size(400, 370)
        Me.uctTrust.TabIndex = 24
        '
        'TbLabel2
        '
        Me.TbLabel2.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.TbLabel2.Location = New System.Drawing.Point(37, 223)
        Me.TbLabel2.Name = "TbLabel2"
        Me.TbLabel2.Size = New System.Drawing.Size(100, 24)
        Me.TbLabel2.TabIndex = 25
        Me.TbLabel2.Text = "Image path"
        Me.TbLabel2.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBackupFolder
        '
        Me.txtBackupFolder.BackColor = System.Drawing.Color.White
        Me.txtBackupFolder.Location = New System.Drawing.Point(37, 251)
        Me.txtBackupFolder.Name = "txtBackupFolder"
        Me.txtBackupFolder.ReadOnly = quameVik.Components.tbTextBox.ReadOnlyType.NotReadOnly
        Me.txtBackupFolder.Size = New System.Drawing.Size(265, 22)
        Me.txtBackupFolder.PasswordChar = ""
        Me.txtBackupFolder.TabIndex = 26
        '
        'lblBackupFolder
        '
        Me.lblBackupFolder.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!)
        Me.lblBackupFolder.Location = New System.Drawing.Point(37, 223)
        Me.lblBackupFolder.Name = "lblBackupFolder"
        Me.lblBackupFolder.Size = New System.Drawing.Size(100, 24)
        Me.lblBackupFolder.TabIndex = 25
        Me.lblBackupFolder.Text = "Backup folder"
        Me.lblBackupFolder.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBackupFolder
        '
        Me.btnBackupFolder.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!)
        Me.btnBackupFolder.Location = New System.Drawing.Point(309, 251)
        Me.btnBackupFolder.Name = "btnBackupFolder"
        Me.btnBackupFolder.ShowFocusRect = True
        Me.btnBackupFolder.Size = New System.Drawing.Size(39, 23)
        Me.btnBackupFolder.Style.AlwaysHoverImage = True
        Me.btnBackupFolder.Style.BackImage = Global.AirClient.My.Resources.Resources.btn_green_small
        Me.btnBackupFolder.Style.BackImage_MouseOver = Global.AirClient.My.Resources.Resources.btn_green_small_active
        Me.btnBackupFolder.Style.BackImage_Pressed = Global.AirClient.My.Resources.Resources.btn_green_small_active
        Me.btnBackupFolder.TabIndex = 27
        Me.btnBackupFolder.Text = "..."
        Me.btnBackupFolder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkSpellCheck
        '
        Me.chkSpellCheck.Location = New System.Drawing.Point(40, 499)
        Me.chkSpellCheck.Name = "chkSpellCheck"
        Me.chkSpellCheck.ShowFocusRect = False
        Me.chkSpellCheck.Size = New System.Drawing.Size(200, 20)
        Me.chkSpellCheck.Style.ForeColor = System.Drawing.Color.Black
        Me.chkSpellCheck.Style.ForeColor_Focused = System.Drawing.Color.Black
        Me.chkSpellCheck.Style.ForeColor_MouseOver = System.Drawing.Color.Black
        Me.chkSpellCheck.Style.ForeColor_Pressed = System.Drawing.Color.Black
        Me.chkSpellCheck.Style.Image = Global.AirClient.My.Resources.Resources.chk_uncheck
        Me.chkSpellCheck.Style.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkSpellCheck.Style.Image_Focused = Nothing
        Me.chkSpellCheck.Style.Image_MouseOver = Nothing
        Me.chkSpellCheck.Style.Image_Pressed = Nothing
        Me.chkSpellCheck.Style.Text = "Do not disturb me when there is Android control"
        Me.chkSpellCheck.TabIndex = 28
        Me.chkSpellCheck.Text = "Do not disturb me when there is Android control"
        Me.chkSpellCheck.TextAlignStyle = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAbout
        '
        Me.btnAbout.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.btnAbout.Checked = True
        Me.btnAbout.CheckedInitImage = Nothing
        Me.btnAbout.Location = New System.Drawing.Point(361, 437)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.ShowFocusRect = True
        Me.btnAbout.Size = New System.Drawing.Size(75, 100)
        Me.btnAbout.Style.BackImage = Global.AirClient.My.Resources.Resources.menu_left_controller_normal
        Me.btnAbout.Style.BackImage_Checked = Global.AirClient.My.Resources.Resources.menu_left_controller_checked
        Me.btnAbout.Style.BackImage_Light = Nothing
        Me.btnAbout.Style.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAbout.TabIndex = 29
        Me.btnAbout.Text = "About"
        Me.btnAbout.TextAlignStyle = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAbout.UncheckedInitImage = Nothing
        '
        'pnlAbout
        '
        Me.pnlAbout.BackColor = System.Drawing.Color.White
        Me.pnlAbout.Location = New System.Drawing.Point(451, 37)
        Me.pnlAbout.Name = "pnlAbout"
        Me.pnlAbout.Size = New System.Drawing.Size(400, 370)
        Me.pnlAbout.TabIndex = 30
        '
        'frmSettings
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(890, 628)
        Me.Controls.Add(Me.uctTrust)
        Me.Controls.Add(Me.pnlNotifySetting)
        Me.Controls.Add(Me.lblImagePath)
        Me.Controls.Add(Me.txtImagePath)
        Me.Controls.Add(Me.btnImagePath)
        Me.Controls.Add(Me.lblFilePath)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.btnFilePath)
        Me.Controls.Add(Me.lblFileSendFailure)
        Me.Controls.Add(Me.cbxFileSendFailure)
        Me.Controls.Add(Me.lblShowOrder)
        Me.Controls.Add(Me.cbxShowOrder)
        Me.Controls.Add(Me.lblSortOrder)
        Me.Controls.Add(Me.cbxSortOrder)
        Me.Controls.Add(Me.lblCloseAirMirror)
        Me.Controls.Add(Me.cbCloseAirMirror)
        Me.Controls.Add(Me.pnlSettings)
        Me.Controls.Add(Me.btnMini)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.pnlAbout)
        Me.Controls.Add(Me.chkSpellCheck)
        Me.Name = "frmSettings"
        Me.Text = "Settings"
        Me.pnlSettings.ResumeLayout(False)
        Me.pnlNotifySetting.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnMini As quameVik.Components.tbButton
    Friend WithEvents btnClose As quameVik.Components.tbButton
    Friend WithEvents cbAutoRun As quameVik.Components.tbCheckBox
    Friend WithEvents cbxLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents cbxFileSendFailure As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As quameVik.Components.tbLabel
    Friend WithEvents lblFilePath As quameVik.Components.tbLabel
    Friend WithEvents lblImagePath As quameVik.Components.tbLabel
    Friend WithEvents lblLanguage As quameVik.Components.tbLabel
    Friend WithEvents lblFileSendFailure As quameVik.Components.tbLabel
    Friend WithEvents lblShowOrder As quameVik.Components.tbLabel
    Friend WithEvents lblSortOrder As quameVik.Components.tbLabel
    Friend WithEvents cbxShowOrder As System.Windows.Forms.ComboBox
    Friend WithEvents cbxSortOrder As System.Windows.Forms.ComboBox
    Friend WithEvents btnImagePath As quameVik.Components.tbButton
    Friend WithEvents btnFilePath As quameVik.Components.tbButton
    Friend WithEvents txtImagePath As quameVik.Components.tbTextBox
    Friend WithEvents txtFilePath As quameVik.Components.tbTextBox
    Friend WithEvents pnlSettings As System.Windows.Forms.Panel
    Friend WithEvents TbLabel1 As quameVik.Components.tbLabel
    Friend WithEvents btnSettings As quameVik.Components.tbRadioButton
    Friend WithEvents btnTrust As quameVik.Components.tbRadioButton
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents cbCloseAirMirror As System.Windows.Forms.ComboBox
    Friend WithEvents lblCloseAirMirror As quameVik.Components.tbLabel
    Friend WithEvents btnNotifySetting As quameVik.Components.tbRadioButton
    Friend WithEvents pnlNotifySetting As quameVik.Components.tbPanel
    Friend WithEvents cbNoShowSMSContent As quameVik.Components.tbCheckBox
    Friend WithEvents cbFullScreen As quameVik.Components.tbCheckBox
    Friend WithEvents lblSMSCloseTime As quameVik.Components.tbLabel
    Friend WithEvents cbxSMSCloseTime As System.Windows.Forms.ComboBox
    Friend WithEvents lblNotifyCloseTime As quameVik.Components.tbLabel
    Friend WithEvents cbxNotifyCloseTime As System.Windows.Forms.ComboBox
    Friend WithEvents cbClickNotifyOpenVNC As quameVik.Components.tbCheckBox
    Friend WithEvents lblNoDisturbance As quameVik.Components.tbLabel
    Friend WithEvents cbNoDisturbance As quameVik.Components.tbCheckBox
    Friend WithEvents lblNoDisturbanceMessage As quameVik.Components.tbLabel
    Friend WithEvents Label8 As quameVik.Components.tbLabel
    Friend WithEvents lblNotify As quameVik.Components.tbLabel
    Friend WithEvents cbOpenNotifyVoice As quameVik.Components.tbCheckBox
    Friend WithEvents cbShowUnreadNotifyCount As quameVik.Components.tbCheckBox
    Friend WithEvents uctTrust As AirClient.ucTrust
    Friend WithEvents TbLabel2 As quameVik.Components.tbLabel
    Friend WithEvents txtBackupFolder As quameVik.Components.tbTextBox
    Friend WithEvents lblBackupFolder As quameVik.Components.tbLabel
    Friend WithEvents btnBackupFolder As quameVik.Components.tbButton
    Friend WithEvents chkSpellCheck As quameVik.Components.tbCheckBox
    Friend WithEvents btnAbout As quameVik.Components.tbRadioButton
    Friend WithEvents pnlAbout As System.Windows.Forms.Panel
End Class
