<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCallInfo
    Inherits frmMsgBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlContent = New System.Windows.Forms.Panel()
        Me.picIcon = New quameVik.Components.tbPictureBox()
        Me.lblTitle = New quameVik.Components.tbLabel()
        Me.lblTimeFrom = New quameVik.Components.tbLabel()
        Me.lblRemark = New quameVik.Components.tbLabel()
        Me.btnClose = New quameVik.Components.tbButton()
        Me.pnlButton = New System.Windows.Forms.Panel()
        Me.btnOk = New quameVik.Components.tbButton()
        Me.pnlContent.SuspendLayout()
        Me.pnlButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'picIcon
        '
        Me.picIcon.Location = New System.Drawing.Point(12, 12)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(40, 40)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(60, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(200, 20)
        '
        'lblTimeFrom
        '
        Me.lblTimeFrom.Location = New System.Drawing.Point(60, 34)
        Me.lblTimeFrom.Name = "lblTimeFrom"
        Me.lblTimeFrom.Size = New System.Drawing.Size(200, 18)
        '
        'lblRemark
        '
        Me.lblRemark.Location = New System.Drawing.Point(12, 60)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(276, 18)
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(268, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(24, 24)
        Me.btnClose.Text = "X"
        '
        'pnlContent
        '
        Me.pnlContent.Controls.Add(Me.picIcon)
        Me.pnlContent.Controls.Add(Me.lblTitle)
        Me.pnlContent.Controls.Add(Me.lblTimeFrom)
        Me.pnlContent.Controls.Add(Me.lblRemark)
        Me.pnlContent.Controls.Add(Me.btnClose)
        Me.pnlContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContent.Name = "pnlContent"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(208, 6)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 28)
        Me.btnOk.Text = "CaptionCommand.OK"
        '
        'pnlButton
        '
        Me.pnlButton.Controls.Add(Me.btnOk)
        Me.pnlButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(300, 40)
        '
        'frmCallInfo
        '
        Me.ClientSize = New System.Drawing.Size(300, 130)
        Me.Controls.Add(Me.pnlContent)
        Me.Controls.Add(Me.pnlButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCallInfo"
        Me.ShowInTaskbar = False
        Me.pnlContent.ResumeLayout(False)
        Me.pnlButton.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents pnlContent As System.Windows.Forms.Panel
    Friend WithEvents lblTimeFrom As quameVik.Components.tbLabel
    Friend WithEvents lblTitle As quameVik.Components.tbLabel
    Friend WithEvents picIcon As quameVik.Components.tbPictureBox
    Friend WithEvents btnClose As quameVik.Components.tbButton
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents btnOk As quameVik.Components.tbButton
    Friend WithEvents lblRemark As quameVik.Components.tbLabel
End Class
