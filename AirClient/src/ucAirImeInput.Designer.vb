<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAirImeInput
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucAirImeInput))
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.txtInput = New System.Windows.Forms.TextBox()
        Me.picClickInput = New System.Windows.Forms.PictureBox()
        Me.lblClickInput = New System.Windows.Forms.Label()
        Me.picOpenIme = New System.Windows.Forms.PictureBox()
        Me.lblOpenIme = New System.Windows.Forms.Label()
        Me.picChangeKeyboard = New System.Windows.Forms.PictureBox()
        Me.lblNoFind = New System.Windows.Forms.LinkLabel()
        Me.pnlCloseKeyboard = New System.Windows.Forms.Panel()
        Me.lblCloseKeyboard = New System.Windows.Forms.Label()
        Me.picCloseKeyboard = New System.Windows.Forms.PictureBox()
        Me.pnlOpenKeyboard = New System.Windows.Forms.Panel()
        Me.lblOpenKeyboard = New System.Windows.Forms.Label()
        Me.picOpenAirDroid = New System.Windows.Forms.PictureBox()
        Me.pnlNoConnected = New System.Windows.Forms.Panel()
        Me.picNoConnectedAirDroid = New System.Windows.Forms.PictureBox()
        Me.lblNoConnected = New System.Windows.Forms.Label()
        Me.btnRefreshNoConnected = New quameVik.Components.tbButton()
        Me.timSendToPhone = New System.Windows.Forms.Timer(Me.components)
        Me.picSendToPhone = New System.Windows.Forms.PictureBox()
        Me.lblSendToPhone = New System.Windows.Forms.Label()
        Me.lblConnecting = New System.Windows.Forms.Label()
        Me.picConnecting = New System.Windows.Forms.PictureBox()
        Me.btnEmoji = New quameVik.Components.tbButton()
        Me.picOpenKeyboard = New System.Windows.Forms.PictureBox()
        Me.btnHint = New quameVik.Components.tbButton()
        Me.pnlMain.SuspendLayout()
        CType(Me.picClickInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOpenIme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChangeKeyboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCloseKeyboard.SuspendLayout()
        CType(Me.picCloseKeyboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOpenKeyboard.SuspendLayout()
        CType(Me.picOpenAirDroid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNoConnected.SuspendLayout()
        CType(Me.picNoConnectedAirDroid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRefreshNoConnected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSendToPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picConnecting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEmoji, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOpenKeyboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.Controls.Add(Me.txtInput)
        Me.pnlMain.Controls.Add(Me.picClickInput)
        Me.pnlMain.Controls.Add(Me.lblClickInput)
        Me.pnlMain.Controls.Add(Me.picOpenIme)
        Me.pnlMain.Controls.Add(Me.lblOpenIme)
        Me.pnlMain.Controls.Add(Me.picChangeKeyboard)
        Me.pnlMain.Controls.Add(Me.lblNoFind)
        Me.pnlMain.Controls.Add(Me.pnlCloseKeyboard)
        Me.pnlMain.Controls.Add(Me.pnlOpenKeyboard)
        Me.pnlMain.Controls.Add(Me.pnlNoConnected)
        Me.pnlMain.Controls.Add(Me.lblConnecting)
        Me.pnlMain.Controls.Add(Me.picConnecting)
        Me.pnlMain.Controls.Add(Me.btnEmoji)
        Me.pnlMain.Controls.Add(Me.picOpenKeyboard)
        Me.pnlMain.Controls.Add(Me.btnHint)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(250, 100)
        Me.pnlMain.TabIndex = 0
        '
        'txtInput
        '
        Me.txtInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.txtInput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInput.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtInput.Location = New System.Drawing.Point(8, 14)
        Me.txtInput.Multiline = True
        Me.txtInput.Name = "txtInput"
        Me.txtInput.Size = New System.Drawing.Size(237, 36)
        Me.txtInput.TabIndex = 16
        '
        'picClickInput
        '
        Me.picClickInput.BackColor = System.Drawing.Color.Transparent
        Me.picClickInput.BackgroundImage = Global.AirClient.My.Resources.Resources.Message_Arrow
        Me.picClickInput.Location = New System.Drawing.Point(123, 80)
        Me.picClickInput.Name = "picClickInput"
        Me.picClickInput.Size = New System.Drawing.Size(20, 17)
        Me.picClickInput.TabIndex = 15
        Me.picClickInput.TabStop = False
        '
        'lblClickInput
        '
        Me.lblClickInput.AutoSize = True
        Me.lblClickInput.BackColor = System.Drawing.Color.Transparent
        Me.lblClickInput.Location = New System.Drawing.Point(4, 79)
        Me.lblClickInput.Name = "lblClickInput"
        Me.lblClickInput.Size = New System.Drawing.Size(101, 12)
        Me.lblClickInput.TabIndex = 14
        Me.lblClickInput.Text = "Click here to enter"
        '
        'picOpenIme
        '
        Me.picOpenIme.BackColor = System.Drawing.Color.Transparent
        Me.picOpenIme.BackgroundImage = Global.AirClient.My.Resources.Resources.hint_up_arrow2
        Me.picOpenIme.Location = New System.Drawing.Point(85, 41)
        Me.picOpenIme.Name = "picOpenIme"
        Me.picOpenIme.Size = New System.Drawing.Size(13, 9)
        Me.picOpenIme.TabIndex = 13
        Me.picOpenIme.TabStop = False
        '
        'lblOpenIme
        '
        Me.lblOpenIme.AutoSize = True
        Me.lblOpenIme.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenIme.Image = Global.AirClient.My.Resources.Resources.openime_img_ani
        Me.lblOpenIme.Location = New System.Drawing.Point(3, 54)
        Me.lblOpenIme.Name = "lblOpenIme"
        Me.lblOpenIme.Size = New System.Drawing.Size(197, 24)
        Me.lblOpenIme.TabIndex = 11
        Me.lblOpenIme.Text = "Tap here to open the AirDroid IME"
        '
        'picChangeKeyboard
        '
        Me.picChangeKeyboard.BackColor = System.Drawing.Color.Transparent
        Me.picChangeKeyboard.BackgroundImage = Global.AirClient.My.Resources.Resources.remind_input_ic
        Me.picChangeKeyboard.Location = New System.Drawing.Point(36, 61)
        Me.picChangeKeyboard.Name = "picChangeKeyboard"
        Me.picChangeKeyboard.Size = New System.Drawing.Size(15, 12)
        Me.picChangeKeyboard.TabIndex = 13
        Me.picChangeKeyboard.TabStop = False
        '
        'lblNoFind
        '
        Me.lblNoFind.AutoSize = True
        Me.lblNoFind.Location = New System.Drawing.Point(4, 24)
        Me.lblNoFind.Name = "lblNoFind"
        Me.lblNoFind.Size = New System.Drawing.Size(173, 12)
        Me.lblNoFind.TabIndex = 9
        Me.lblNoFind.TabStop = True
        Me.lblNoFind.Text = "I can't find the AirDroid IME"
        '
        'pnlCloseKeyboard
        '
        Me.pnlCloseKeyboard.Controls.Add(Me.lblCloseKeyboard)
        Me.pnlCloseKeyboard.Controls.Add(Me.picCloseKeyboard)
        Me.pnlCloseKeyboard.Location = New System.Drawing.Point(0, 50)
        Me.pnlCloseKeyboard.Name = "pnlCloseKeyboard"
        Me.pnlCloseKeyboard.Size = New System.Drawing.Size(250, 50)
        Me.pnlCloseKeyboard.TabIndex = 12
        Me.pnlCloseKeyboard.Visible = False
        '
        'lblCloseKeyboard
        '
        Me.lblCloseKeyboard.AutoSize = True
        Me.lblCloseKeyboard.Location = New System.Drawing.Point(54, 20)
        Me.lblCloseKeyboard.MaximumSize = New System.Drawing.Size(0, 12)
        Me.lblCloseKeyboard.Name = "lblCloseKeyboard"
        Me.lblCloseKeyboard.Size = New System.Drawing.Size(155, 12)
        Me.lblCloseKeyboard.TabIndex = 8
        Me.lblCloseKeyboard.Text = "Tap here to close the keyboard"
        '
        'picCloseKeyboard
        '
        Me.picCloseKeyboard.BackColor = System.Drawing.Color.Transparent
        Me.picCloseKeyboard.BackgroundImage = Global.AirClient.My.Resources.Resources.remind_input_ic
        Me.picCloseKeyboard.Location = New System.Drawing.Point(36, 17)
        Me.picCloseKeyboard.Name = "picCloseKeyboard"
        Me.picCloseKeyboard.Size = New System.Drawing.Size(15, 12)
        Me.picCloseKeyboard.TabIndex = 11
        Me.picCloseKeyboard.TabStop = False
        '
        'pnlOpenKeyboard
        '
        Me.pnlOpenKeyboard.Controls.Add(Me.lblOpenKeyboard)
        Me.pnlOpenKeyboard.Controls.Add(Me.picOpenAirDroid)
        Me.pnlOpenKeyboard.Location = New System.Drawing.Point(0, 50)
        Me.pnlOpenKeyboard.Name = "pnlOpenKeyboard"
        Me.pnlOpenKeyboard.Size = New System.Drawing.Size(250, 50)
        Me.pnlOpenKeyboard.TabIndex = 11
        Me.pnlOpenKeyboard.Visible = False
        '
        'lblOpenKeyboard
        '
        Me.lblOpenKeyboard.AutoSize = True
        Me.lblOpenKeyboard.Location = New System.Drawing.Point(54, 20)
        Me.lblOpenKeyboard.MaximumSize = New System.Drawing.Size(0, 12)
        Me.lblOpenKeyboard.Name = "lblOpenKeyboard"
        Me.lblOpenKeyboard.Size = New System.Drawing.Size(149, 12)
        Me.lblOpenKeyboard.TabIndex = 6
        Me.lblOpenKeyboard.Text = "Tap here to open AirDroid"
        '
        'picOpenAirDroid
        '
        Me.picOpenAirDroid.BackColor = System.Drawing.Color.Transparent
        Me.picOpenAirDroid.BackgroundImage = Global.AirClient.My.Resources.Resources.remind_input_ic
        Me.picOpenAirDroid.Location = New System.Drawing.Point(36, 17)
        Me.picOpenAirDroid.Name = "picOpenAirDroid"
        Me.picOpenAirDroid.Size = New System.Drawing.Size(15, 12)
        Me.picOpenAirDroid.TabIndex = 8
        Me.picOpenAirDroid.TabStop = False
        '
        'pnlNoConnected
        '
        Me.pnlNoConnected.Controls.Add(Me.picNoConnectedAirDroid)
        Me.pnlNoConnected.Controls.Add(Me.lblNoConnected)
        Me.pnlNoConnected.Controls.Add(Me.btnRefreshNoConnected)
        Me.pnlNoConnected.Location = New System.Drawing.Point(6, 17)
        Me.pnlNoConnected.MaximumSize = New System.Drawing.Size(0, 70)
        Me.pnlNoConnected.Name = "pnlNoConnected"
        Me.pnlNoConnected.Size = New System.Drawing.Size(237, 70)
        Me.pnlNoConnected.TabIndex = 11
        Me.pnlNoConnected.Visible = False
        '
        'picNoConnectedAirDroid
        '
        Me.picNoConnectedAirDroid.Location = New System.Drawing.Point(76, 5)
        Me.picNoConnectedAirDroid.Name = "picNoConnectedAirDroid"
        Me.picNoConnectedAirDroid.Size = New System.Drawing.Size(83, 21)
        Me.picNoConnectedAirDroid.TabIndex = 5
        Me.picNoConnectedAirDroid.TabStop = False
        '
        'lblNoConnected
        '
        Me.lblNoConnected.AutoSize = True
        Me.lblNoConnected.Location = New System.Drawing.Point(2, 29)
        Me.lblNoConnected.Name = "lblNoConnected"
        Me.lblNoConnected.Size = New System.Drawing.Size(230, 24)
        Me.lblNoConnected.TabIndex = 6
        Me.lblNoConnected.Text = "AirDroid is not connected. Open AirDroid " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and sign in to connect again." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnRefreshNoConnected
        '
        Me.btnRefreshNoConnected.BackColor = System.Drawing.Color.Transparent
        Me.btnRefreshNoConnected.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefreshNoConnected.DownColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.btnRefreshNoConnected.DownImage = Global.AirClient.My.Resources.Resources.Refresh_Down
        Me.btnRefreshNoConnected.FocusColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.btnRefreshNoConnected.ForeColor = System.Drawing.Color.CadetBlue
        Me.btnRefreshNoConnected.Image = CType(resources.GetObject("btnRefreshNoConnected.Image"), System.Drawing.Image)
        Me.btnRefreshNoConnected.Location = New System.Drawing.Point(177, 47)
        Me.btnRefreshNoConnected.Name = "btnRefreshNoConnected"
        Me.btnRefreshNoConnected.NormalColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btnRefreshNoConnected.NormalImage = Global.AirClient.My.Resources.Resources.Refresh
        Me.btnRefreshNoConnected.OverColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.btnRefreshNoConnected.OverImage = Global.AirClient.My.Resources.Resources.Refresh_Over
        Me.btnRefreshNoConnected.ShowFocusColor = False
        Me.btnRefreshNoConnected.ShowFocusImage = False
        Me.btnRefreshNoConnected.Size = New System.Drawing.Size(20, 17)
        Me.btnRefreshNoConnected.TabIndex = 7
        Me.btnRefreshNoConnected.Text = "btnRefreshNoConnected"
        '
        'timSendToPhone
        '
        Me.timSendToPhone.Interval = 3500
        '
        'picSendToPhone
        '
        Me.picSendToPhone.Location = New System.Drawing.Point(93, 27)
        Me.picSendToPhone.Name = "picSendToPhone"
        Me.picSendToPhone.Size = New System.Drawing.Size(63, 46)
        Me.picSendToPhone.TabIndex = 40
        Me.picSendToPhone.TabStop = False
        '
        'lblSendToPhone
        '
        Me.lblSendToPhone.AutoSize = True
        Me.lblSendToPhone.Location = New System.Drawing.Point(26, 78)
        Me.lblSendToPhone.MaximumSize = New System.Drawing.Size(0, 30)
        Me.lblSendToPhone.Name = "lblSendToPhone"
        Me.lblSendToPhone.Size = New System.Drawing.Size(203, 24)
        Me.lblSendToPhone.TabIndex = 39
        Me.lblSendToPhone.Text = "Your shared text was sent to the"
        '
        'lblConnecting
        '
        Me.lblConnecting.AutoSize = True
        Me.lblConnecting.Location = New System.Drawing.Point(59, 43)
        Me.lblConnecting.Name = "lblConnecting"
        Me.lblConnecting.Size = New System.Drawing.Size(95, 12)
        Me.lblConnecting.TabIndex = 13
        Me.lblConnecting.Text = "Connecting now..."
        '
        'picConnecting
        '
        Me.picConnecting.Location = New System.Drawing.Point(14, 32)
        Me.picConnecting.Name = "picConnecting"
        Me.picConnecting.Size = New System.Drawing.Size(38, 36)
        Me.picConnecting.TabIndex = 12
        Me.picConnecting.TabStop = False
        Me.picConnecting.Visible = False
        '
        'btnEmoji
        '
        Me.btnEmoji.BackColor = System.Drawing.Color.Transparent
        Me.btnEmoji.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEmoji.DownColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.btnEmoji.FocusColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.btnEmoji.ForeColor = System.Drawing.Color.CadetBlue
        Me.btnEmoji.Image = Global.AirClient.My.Resources.Resources.Emoji_Normal_Color
        Me.btnEmoji.Location = New System.Drawing.Point(-6, 0)
        Me.btnEmoji.Name = "btnEmoji"
        Me.btnEmoji.NormalColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnEmoji.NormalImage = Global.AirClient.My.Resources.Resources.Emoji_Normal_Color
        Me.btnEmoji.OverColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.btnEmoji.OverImage = Global.AirClient.My.Resources.Resources.Emoji_Normal_Color
        Me.btnEmoji.ShowFocusColor = False
        Me.btnEmoji.ShowFocusImage = False
        Me.btnEmoji.Size = New System.Drawing.Size(29, 19)
        Me.btnEmoji.TabIndex = 10
        '
        'picOpenKeyboard
        '
        Me.picOpenKeyboard.BackColor = System.Drawing.Color.Transparent
        Me.picOpenKeyboard.BackgroundImage = Global.AirClient.My.Resources.Resources.Reconnect_Up_Arrow_Small
        Me.picOpenKeyboard.Location = New System.Drawing.Point(141, 41)
        Me.picOpenKeyboard.Name = "picOpenKeyboard"
        Me.picOpenKeyboard.Size = New System.Drawing.Size(13, 9)
        Me.picOpenKeyboard.TabIndex = 9
        Me.picOpenKeyboard.TabStop = False
        '
        'btnHint
        '
        Me.btnHint.BackColor = System.Drawing.Color.Transparent
        Me.btnHint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHint.DownColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.btnHint.FocusColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.btnHint.ForeColor = System.Drawing.Color.Gainsboro
        Me.btnHint.Image = Global.AirClient.My.Resources.Resources.remind_lamp
        Me.btnHint.Location = New System.Drawing.Point(7, 17)
        Me.btnHint.Name = "btnHint"
        Me.btnHint.NormalColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnHint.NormalImage = Global.AirClient.My.Resources.Resources.remind_lamp
        Me.btnHint.OverColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.btnHint.OverImage = Global.AirClient.My.Resources.Resources.remind_lamp
        Me.btnHint.ShowFocusColor = False
        Me.btnHint.ShowFocusImage = False
        Me.btnHint.Size = New System.Drawing.Size(28, 28)
        Me.btnHint.TabIndex = 12
        '
        'ucAirImeInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "ucAirImeInput"
        Me.Size = New System.Drawing.Size(250, 100)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.picClickInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOpenIme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChangeKeyboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCloseKeyboard.ResumeLayout(False)
        Me.pnlCloseKeyboard.PerformLayout()
        CType(Me.picCloseKeyboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOpenKeyboard.ResumeLayout(False)
        Me.pnlOpenKeyboard.PerformLayout()
        CType(Me.picOpenAirDroid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNoConnected.ResumeLayout(False)
        Me.pnlNoConnected.PerformLayout()
        CType(Me.picNoConnectedAirDroid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRefreshNoConnected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSendToPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picConnecting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEmoji, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOpenKeyboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents picClickInput As System.Windows.Forms.PictureBox
    Friend WithEvents lblClickInput As System.Windows.Forms.Label
    Friend WithEvents picOpenIme As System.Windows.Forms.PictureBox
    Friend WithEvents lblOpenIme As System.Windows.Forms.Label
    Friend WithEvents picChangeKeyboard As System.Windows.Forms.PictureBox
    Friend WithEvents lblNoFind As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlCloseKeyboard As System.Windows.Forms.Panel
    Friend WithEvents lblCloseKeyboard As System.Windows.Forms.Label
    Friend WithEvents picCloseKeyboard As System.Windows.Forms.PictureBox
    Friend WithEvents pnlOpenKeyboard As System.Windows.Forms.Panel
    Friend WithEvents lblOpenKeyboard As System.Windows.Forms.Label
    Friend WithEvents picOpenAirDroid As System.Windows.Forms.PictureBox
    Friend WithEvents pnlNoConnected As System.Windows.Forms.Panel
    Friend WithEvents picNoConnectedAirDroid As System.Windows.Forms.PictureBox
    Friend WithEvents lblNoConnected As System.Windows.Forms.Label
    Friend WithEvents btnRefreshNoConnected As quameVik.Components.tbButton
    Friend WithEvents timSendToPhone As System.Windows.Forms.Timer
    Friend WithEvents picSendToPhone As System.Windows.Forms.PictureBox
    Friend WithEvents lblSendToPhone As System.Windows.Forms.Label
    Friend WithEvents lblConnecting As System.Windows.Forms.Label
    Friend WithEvents picConnecting As System.Windows.Forms.PictureBox
    Friend WithEvents btnEmoji As quameVik.Components.tbButton
    Friend WithEvents picOpenKeyboard As System.Windows.Forms.PictureBox
    Friend WithEvents btnHint As quameVik.Components.tbButton

End Class
