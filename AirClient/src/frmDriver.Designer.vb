<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDriver
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.tlyMain = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlDownloadFailure = New System.Windows.Forms.Panel()
        Me.lblDownloadFailureHint = New System.Windows.Forms.LinkLabel()
        Me.lblDownloadFailureTitle = New System.Windows.Forms.Label()
        Me.pbDownloadFailuerRealProgress = New DriverProgress()
        Me.pbDownloadFailureGifProgress = New System.Windows.Forms.PictureBox()
        Me.pnlInstall = New System.Windows.Forms.Panel()
        Me.btnReplyInstall = New quameVik.Components.tbButton()
        Me.lblInstallHint = New System.Windows.Forms.Label()
        Me.lblInstallTitle = New System.Windows.Forms.Label()
        Me.pbInstallRealProgress = New DriverProgress()
        Me.pbInstallGifProgress = New System.Windows.Forms.PictureBox()
        Me.pnlInstallFailure = New System.Windows.Forms.Panel()
        Me.pbInstallFailure = New System.Windows.Forms.PictureBox()
        Me.lblInstallFailureTitle = New System.Windows.Forms.Label()
        Me.tlyMain.SuspendLayout()
        Me.pnlDownloadFailure.SuspendLayout()
        CType(Me.pbDownloadFailureGifProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInstall.SuspendLayout()
        CType(Me.pbInstallGifProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInstallFailure.SuspendLayout()
        CType(Me.pbInstallFailure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlyMain
        '
        Me.tlyMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlyMain.ColumnCount = 1
        Me.tlyMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlyMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlyMain.Location = New System.Drawing.Point(0, 0)
        Me.tlyMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tlyMain.Name = "tlyMain"
        Me.tlyMain.RowCount = 1
        Me.tlyMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlyMain.Size = New System.Drawing.Size(396, 350)
        Me.tlyMain.TabIndex = 0
        '
        'pnlDownloadFailure
        '
        Me.pnlDownloadFailure.Controls.Add(Me.lblDownloadFailureHint)
        Me.pnlDownloadFailure.Controls.Add(Me.lblDownloadFailureTitle)
        Me.pnlDownloadFailure.Controls.Add(Me.pbDownloadFailuerRealProgress)
        Me.pnlDownloadFailure.Controls.Add(Me.pbDownloadFailureGifProgress)
        Me.pnlDownloadFailure.Location = New System.Drawing.Point(46, 200)
        Me.pnlDownloadFailure.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDownloadFailure.Name = "pnlDownloadFailure"
        Me.pnlDownloadFailure.Size = New System.Drawing.Size(306, 96)
        Me.pnlDownloadFailure.TabIndex = 9
        '
        'lblDownloadFailureHint
        '
        Me.lblDownloadFailureHint.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!)
        Me.lblDownloadFailureHint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblDownloadFailureHint.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblDownloadFailureHint.LinkColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblDownloadFailureHint.Location = New System.Drawing.Point(22, 70)
        Me.lblDownloadFailureHint.Name = "lblDownloadFailureHint"
        Me.lblDownloadFailureHint.Size = New System.Drawing.Size(262, 21)
        Me.lblDownloadFailureHint.TabIndex = 11
        Me.lblDownloadFailureHint.TabStop = True
        Me.lblDownloadFailureHint.Text = "重新下载"
        Me.lblDownloadFailureHint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDownloadFailureTitle
        '
        Me.lblDownloadFailureTitle.AutoSize = True
        Me.lblDownloadFailureTitle.Font = New System.Drawing.Font("微软雅黑", 14.25!)
        Me.lblDownloadFailureTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lblDownloadFailureTitle.Location = New System.Drawing.Point(73, 26)
        Me.lblDownloadFailureTitle.Name = "lblDownloadFailureTitle"
        Me.lblDownloadFailureTitle.Size = New System.Drawing.Size(160, 26)
        Me.lblDownloadFailureTitle.TabIndex = 4
        Me.lblDownloadFailureTitle.Text = "驱动下载失败"
        Me.lblDownloadFailureTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbDownloadFailuerRealProgress
        '
        Me.pbDownloadFailuerRealProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pbDownloadFailuerRealProgress.BorderColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.pbDownloadFailuerRealProgress.ForeColor = System.Drawing.Color.Red
        Me.pbDownloadFailuerRealProgress.Location = New System.Drawing.Point(184, 191)
        Me.pbDownloadFailuerRealProgress.Name = "pbDownloadFailuerRealProgress"
        Me.pbDownloadFailuerRealProgress.Size = New System.Drawing.Size(11, 11)
        Me.pbDownloadFailuerRealProgress.TabIndex = 11
        Me.pbDownloadFailuerRealProgress.Value = 0
        '
        'pbDownloadFailureGifProgress
        '
        Me.pbDownloadFailureGifProgress.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbDownloadFailureGifProgress.Image = Driver.My.Resources.Resources.progress
        Me.pbDownloadFailureGifProgress.Location = New System.Drawing.Point(0, 96)
        Me.pbDownloadFailureGifProgress.Name = "pbDownloadFailureGifProgress"
        Me.pbDownloadFailureGifProgress.Size = New System.Drawing.Size(306, 0)
        Me.pbDownloadFailureGifProgress.TabIndex = 12
        Me.pbDownloadFailureGifProgress.TabStop = False
        '
        'pnlInstall
        '
        Me.pnlInstall.Controls.Add(Me.btnReplyInstall)
        Me.pnlInstall.Controls.Add(Me.lblInstallHint)
        Me.pnlInstall.Controls.Add(Me.lblInstallTitle)
        Me.pnlInstall.Controls.Add(Me.pbInstallRealProgress)
        Me.pnlInstall.Controls.Add(Me.pbInstallGifProgress)
        Me.pnlInstall.Location = New System.Drawing.Point(46, 200)
        Me.pnlInstall.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlInstall.Name = "pnlInstall"
        Me.pnlInstall.Size = New System.Drawing.Size(306, 96)
        Me.pnlInstall.TabIndex = 6
        '
        'btnReplyInstall
        '
        Me.btnReplyInstall.BackColor = System.Drawing.Color.Transparent
        Me.btnReplyInstall.ButtonType = quameVik.Components.ButtonTypes.Rectangle
        Me.btnReplyInstall.DefaultImage = Nothing
        Me.btnReplyInstall.FocusImage = Nothing
        Me.btnReplyInstall.Location = New System.Drawing.Point(22, 62)
        Me.btnReplyInstall.MoveImage = Nothing
        Me.btnReplyInstall.Name = "btnReplyInstall"
        Me.btnReplyInstall.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnReplyInstall.PressImage = Nothing
        Me.btnReplyInstall.Size = New System.Drawing.Size(262, 36)
        Me.btnReplyInstall.TabIndex = 11
        Me.btnReplyInstall.Text = "重试"
        Me.btnReplyInstall.Visible = False
        '
        'lblInstallHint
        '
        Me.lblInstallHint.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!)
        Me.lblInstallHint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblInstallHint.Location = New System.Drawing.Point(46, 62)
        Me.lblInstallHint.Name = "lblInstallHint"
        Me.lblInstallHint.Size = New System.Drawing.Size(212, 20)
        Me.lblInstallHint.TabIndex = 11
        Me.lblInstallHint.Text = "请确认在手机上完成安装"
        Me.lblInstallHint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInstallTitle
        '
        Me.lblInstallTitle.AutoSize = True
        Me.lblInstallTitle.Font = New System.Drawing.Font("微软雅黑", 14.25!)
        Me.lblInstallTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lblInstallTitle.Location = New System.Drawing.Point(73, 26)
        Me.lblInstallTitle.Name = "lblInstallTitle"
        Me.lblInstallTitle.Size = New System.Drawing.Size(120, 26)
        Me.lblInstallTitle.TabIndex = 4
        Me.lblInstallTitle.Text = "正在安装..."
        Me.lblInstallTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbInstallRealProgress
        '
        Me.pbInstallRealProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pbInstallRealProgress.BorderColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.pbInstallRealProgress.ForeColor = System.Drawing.Color.Red
        Me.pbInstallRealProgress.Location = New System.Drawing.Point(184, 191)
        Me.pbInstallRealProgress.Name = "pbInstallRealProgress"
        Me.pbInstallRealProgress.Size = New System.Drawing.Size(11, 11)
        Me.pbInstallRealProgress.TabIndex = 10
        Me.pbInstallRealProgress.Value = 0
        '
        'pbInstallGifProgress
        '
        Me.pbInstallGifProgress.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbInstallGifProgress.Image = Driver.My.Resources.Resources.progress_install
        Me.pbInstallGifProgress.Location = New System.Drawing.Point(0, 96)
        Me.pbInstallGifProgress.Name = "pbInstallGifProgress"
        Me.pbInstallGifProgress.Size = New System.Drawing.Size(306, 0)
        Me.pbInstallGifProgress.TabIndex = 9
        Me.pbInstallGifProgress.TabStop = False
        '
        'pnlInstallFailure
        '
        Me.pnlInstallFailure.Controls.Add(Me.pbInstallFailure)
        Me.pnlInstallFailure.Controls.Add(Me.lblInstallFailureTitle)
        Me.pnlInstallFailure.Location = New System.Drawing.Point(46, 200)
        Me.pnlInstallFailure.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlInstallFailure.Name = "pnlInstallFailure"
        Me.pnlInstallFailure.Size = New System.Drawing.Size(306, 96)
        Me.pnlInstallFailure.TabIndex = 8
        '
        'pbInstallFailure
        '
        Me.pbInstallFailure.Location = New System.Drawing.Point(47, 69)
        Me.pbInstallFailure.Name = "pbInstallFailure"
        Me.pbInstallFailure.Size = New System.Drawing.Size(215, 33)
        Me.pbInstallFailure.TabIndex = 12
        Me.pbInstallFailure.TabStop = False
        '
        'lblInstallFailureTitle
        '
        Me.lblInstallFailureTitle.AutoSize = True
        Me.lblInstallFailureTitle.Font = New System.Drawing.Font("微软雅黑", 14.25!)
        Me.lblInstallFailureTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lblInstallFailureTitle.Location = New System.Drawing.Point(32, 26)
        Me.lblInstallFailureTitle.Name = "lblInstallFailureTitle"
        Me.lblInstallFailureTitle.Size = New System.Drawing.Size(120, 26)
        Me.lblInstallFailureTitle.TabIndex = 4
        Me.lblInstallFailureTitle.Text = "驱动安装失败"
        Me.lblInstallFailureTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDriver
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Controls.Add(Me.pnlDownloadFailure)
        Me.Controls.Add(Me.tlyMain)
        Me.Controls.Add(Me.pnlInstall)
        Me.Controls.Add(Me.pnlInstallFailure)
        Me.Name = "frmDriver"
        Me.Size = New System.Drawing.Size(396, 350)
        Me.tlyMain.ResumeLayout(False)
        Me.pnlDownloadFailure.ResumeLayout(False)
        Me.pnlDownloadFailure.PerformLayout()
        CType(Me.pbDownloadFailureGifProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInstall.ResumeLayout(False)
        Me.pnlInstall.PerformLayout()
        CType(Me.pbInstallGifProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInstallFailure.ResumeLayout(False)
        Me.pnlInstallFailure.PerformLayout()
        CType(Me.pbInstallFailure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlyMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlInstall As System.Windows.Forms.Panel
    Friend WithEvents pnlInstallFailure As System.Windows.Forms.Panel
    Friend WithEvents pnlDownloadFailure As System.Windows.Forms.Panel
    Friend WithEvents lblInstallTitle As System.Windows.Forms.Label
    Friend WithEvents lblInstallHint As System.Windows.Forms.Label
    Friend WithEvents lblDownloadFailureTitle As System.Windows.Forms.Label
    Friend WithEvents lblDownloadFailureHint As System.Windows.Forms.LinkLabel
    Friend WithEvents lblInstallFailureTitle As System.Windows.Forms.Label
    Friend WithEvents pbInstallFailure As System.Windows.Forms.PictureBox
    Friend WithEvents btnReplyInstall As quameVik.Components.tbButton
    Friend WithEvents pbInstallRealProgress As DriverProgress
    Friend WithEvents pbDownloadFailuerRealProgress As DriverProgress
    Friend WithEvents pbInstallGifProgress As System.Windows.Forms.PictureBox
    Friend WithEvents pbDownloadFailureGifProgress As System.Windows.Forms.PictureBox
End Class
