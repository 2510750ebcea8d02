<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAirCloud
    Inherits AirClient.frmAirBase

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
        Me.pnlMain = New quameVik.Components.tbPanel()
        Me.picGuide = New quameVik.Components.tbPictureBox()
        Me.lnkProgress = New System.Windows.Forms.LinkLabel()
        Me.btnOpenFolder = New quameVik.Components.tbButton()
        Me.btnStartBackup = New quameVik.Components.tbButton()
        Me.lblTitle = New System.Windows.Forms.LinkLabel()
        Me.btnHint = New quameVik.Components.tbButton()
        Me.picConnecting = New quameVik.Components.tbPictureBox()
        Me.lblInfo = New System.Windows.Forms.LinkLabel()
        Me.lnkVideoGuide = New System.Windows.Forms.LinkLabel()
        Me.btnHintWithLink = New quameVik.Components.tbButtonWithLink()
        Me.cmHint = New System.Windows.Forms.Label()
        Me.cmHintBackupSuccesss = New System.Windows.Forms.Label()
        Me.cmHint_NO_FILE_BACKUP = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnHint
        '
        Me.btnHint.Location = New System.Drawing.Point(100, 160)
        Me.btnHint.Size = New System.Drawing.Size(200, 40)
        '
        'lnkProgress
        '
        Me.lnkProgress.AutoSize = True
        Me.lnkProgress.Text = "Backing up"
        Me.lnkProgress.Visible = False
        '
        'btnOpenFolder
        '
        Me.btnOpenFolder.Size = New System.Drawing.Size(150, 30)
        Me.btnOpenFolder.Text = "Open folder"
        Me.btnOpenFolder.Visible = False
        '
        'btnStartBackup
        '
        Me.btnStartBackup.Location = New System.Drawing.Point(125, 220)
        Me.btnStartBackup.Size = New System.Drawing.Size(150, 30)
        Me.btnStartBackup.Text = "Back up"
        '
        'picConnecting, lnkVideoGuide, btnHintWithLink
        '
        Me.picConnecting.Size = New System.Drawing.Size(32, 32)
        Me.picConnecting.Visible = False
        Me.lnkVideoGuide.AutoSize = True
        Me.lnkVideoGuide.Visible = False
        Me.btnHintWithLink.Visible = False
        '
        'cmHint, cmHintBackupSuccesss, cmHint_NO_FILE_BACKUP: the hints shown in btnHint
        '
        Me.cmHint.Text = "Backing up your phone to this computer..."
        Me.cmHintBackupSuccesss.Text = "Your phone is backed up to this computer."
        Me.cmHint_NO_FILE_BACKUP.Text = "There are no new files to back up."
        '
        'frmAirCloud
        '
        Me.ClientSize = New System.Drawing.Size(400, 400)
        Me.Controls.Add(Me.btnHint)
        Me.Controls.Add(Me.lnkProgress)
        Me.Controls.Add(Me.btnOpenFolder)
        Me.Controls.Add(Me.btnStartBackup)
        Me.Controls.Add(Me.picGuide)
        Me.Controls.Add(Me.picConnecting)
        Me.Controls.Add(Me.lnkVideoGuide)
        Me.Controls.Add(Me.btnHintWithLink)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAirCloud"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents pnlMain As quameVik.Components.tbPanel
    Friend WithEvents picGuide As quameVik.Components.tbPictureBox
    Friend WithEvents lnkProgress As System.Windows.Forms.LinkLabel
    Friend WithEvents btnOpenFolder As quameVik.Components.tbButton
    Friend WithEvents btnStartBackup As quameVik.Components.tbButton
    Friend WithEvents lblTitle As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHint As quameVik.Components.tbButton
    Friend WithEvents picConnecting As quameVik.Components.tbPictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkVideoGuide As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHintWithLink As quameVik.Components.tbButtonWithLink
    Friend WithEvents cmHint As System.Windows.Forms.Label
    Friend WithEvents cmHintBackupSuccesss As System.Windows.Forms.Label
    Friend WithEvents cmHint_NO_FILE_BACKUP As System.Windows.Forms.Label
End Class
