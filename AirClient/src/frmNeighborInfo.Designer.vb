<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNeighborInfo
    Inherits AirClient.frmAirBase

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.lblMainInfo = New System.Windows.Forms.LinkLabel()
        Me.lblSubInfo = New System.Windows.Forms.LinkLabel()
        Me.btnInstall = New quameVik.Components.tbButton()
        Me.lnkHowToStart = New System.Windows.Forms.LinkLabel()
        Me.pnlContainer = New System.Windows.Forms.Panel()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picIcon
        '
        Me.picIcon.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picIcon.Location = New System.Drawing.Point(145, 8)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(64, 64)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 1
        Me.picIcon.TabStop = False
        '
        'lblMainInfo
        '
        Me.lblMainInfo.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMainInfo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMainInfo.AutoSize = True
        Me.lblMainInfo.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblMainInfo.LinkColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblMainInfo.Location = New System.Drawing.Point(10, 119)
        Me.lblMainInfo.Name = "lblMainInfo"
        Me.lblMainInfo.Size = New System.Drawing.Size(400, 17)
        Me.lblMainInfo.TabIndex = 2
        Me.lblMainInfo.TabStop = True
        Me.lblMainInfo.Text = "Please install Bonjour on your desktop to earn more about neighbors."
        '
        'lblSubInfo
        '
        Me.lblSubInfo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSubInfo.AutoSize = True
        Me.lblSubInfo.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblSubInfo.LinkColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblSubInfo.Location = New System.Drawing.Point(10, 243)
        Me.lblSubInfo.Name = "lblSubInfo"
        Me.lblSubInfo.Size = New System.Drawing.Size(0, 0)
        Me.lblSubInfo.TabIndex = 2
        Me.lblSubInfo.TabStop = True
        '
        'btnInstall
        '
        Me.btnInstall.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnInstall.Appearance = quameVik.Components.BtnType.Primary
        Me.btnInstall.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnInstall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInstall.Font = New System.Drawing.Font("微软雅黑", 11.22!)
        Me.btnInstall.Location = New System.Drawing.Point(98, 175)
        Me.btnInstall.Name = "btnInstall"
        Me.btnInstall.Size = New System.Drawing.Size(168, 42)
        Me.btnInstall.TabIndex = 3
        Me.btnInstall.UseVisualStyleBackColor = True
        Me.btnInstall.UsingText = ""
        Me.btnInstall.Visible = False
        '
        'lnkHowToStart
        '
        Me.lnkHowToStart.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lnkHowToStart.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lnkHowToStart.AutoSize = True
        Me.lnkHowToStart.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkHowToStart.LinkColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lnkHowToStart.Location = New System.Drawing.Point(10, 271)
        Me.lnkHowToStart.Name = "lnkHowToStart"
        Me.lnkHowToStart.Size = New System.Drawing.Size(193, 17)
        Me.lnkHowToStart.TabIndex = 2
        Me.lnkHowToStart.TabStop = True
        Me.lnkHowToStart.Text = "What is Bonjour and how to find it?"
        '
        'frmNeighborInfo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(402, 297)
        Me.Controls.Add(Me.lnkHowToStart)
        Me.Controls.Add(Me.lblSubInfo)
        Me.Controls.Add(Me.lblMainInfo)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.btnInstall)
        Me.pnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContainer.Name = "pnlContainer"
        Me.Controls.Add(Me.pnlContainer)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNeighborInfo"
        Me.Padding = New System.Windows.Forms.Padding(0)
        Me.Text = "frmNeighborInfo"
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picIcon As PictureBox
    Friend WithEvents lblMainInfo As LinkLabel
    Friend WithEvents lblSubInfo As LinkLabel
    Friend WithEvents btnInstall As quameVik.Components.tbButton
    Friend WithEvents lnkHowToStart As LinkLabel
    Friend WithEvents pnlContainer As Panel
End Class
