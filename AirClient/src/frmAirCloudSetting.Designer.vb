<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAirCloudSetting
    Inherits AirClient.frmAirBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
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
        Me.btnSkip = New quameVik.Components.tbButton
        Me.btnVerifySetting = New quameVik.Components.tbButton
        Me.picSetting = New System.Windows.Forms.PictureBox
        Me.lblSubTitle = New System.Windows.Forms.LinkLabel
        Me.lblTitle = New System.Windows.Forms.LinkLabel
        Me.btnHint = New quameVik.Components.tbButton
        Me.picConnecting = New quameVik.Components.tbPictureBox
        Me.lblStep2 = New System.Windows.Forms.LinkLabel
        Me.btnHintWithLink = New quameVik.Components.tbButtonWithLink
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.picSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picConnecting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSkip
        '
        Me.btnSkip.AccDescription = Nothing
        Me.btnSkip.AccName = Nothing
        Me.btnSkip.AccRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSkip.ButtonText = "Setting"
        Me.btnSkip.Location = New System.Drawing.Point(191, 427)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.NormalImage = Nothing
        Me.btnSkip.Size = New System.Drawing.Size(174, 34)
        Me.btnSkip.TabIndex = 10
        '
        'btnVerifySetting
        '
        Me.btnVerifySetting.AccDescription = Nothing
        Me.btnVerifySetting.AccName = Nothing
        Me.btnVerifySetting.AccRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnVerifySetting.ButtonText = "Setting"
        Me.btnVerifySetting.Location = New System.Drawing.Point(191, 427)
        Me.btnVerifySetting.Name = "btnVerifySetting"
        Me.btnVerifySetting.NormalImage = Nothing
        Me.btnVerifySetting.Size = New System.Drawing.Size(174, 34)
        Me.btnVerifySetting.TabIndex = 11
        '
        'picSetting
        '
        Me.picSetting.Image = Global.AirClient.My.Resources.Resources.img_186_dark
        Me.picSetting.Location = New System.Drawing.Point(292, 129)
        Me.picSetting.Name = "picSetting"
        Me.picSetting.Size = New System.Drawing.Size(128, 128)
        Me.picSetting.TabIndex = 8
        Me.picSetting.TabStop = False
        '
        'lblSubTitle
        '
        Me.lblSubTitle.AccessibleName = "link"
        Me.lblSubTitle.AutoSize = True
        Me.lblSubTitle.Enabled = False
        Me.lblSubTitle.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblSubTitle.Location = New System.Drawing.Point(159, 381)
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Size = New System.Drawing.Size(82, 15)
        Me.lblSubTitle.TabIndex = 7
        Me.lblSubTitle.TabStop = True
        Me.lblSubTitle.Text = "Go to Settings"
        '
        'lblTitle
        '
        Me.lblTitle.AccessibleName = "link"
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Enabled = False
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblTitle.Location = New System.Drawing.Point(158, 340)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(188, 20)
        Me.lblTitle.TabIndex = 7
        Me.lblTitle.TabStop = True
        Me.lblTitle.Text = "Please Sign in to iCloud"
        '
        'btnHint
        '
        Me.btnHint.AccDescription = Nothing
        Me.btnHint.AccName = Nothing
        Me.btnHint.AccRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnHint.ButtonText = "We can't verify your iCloud account."
        Me.btnHint.Location = New System.Drawing.Point(180, 373)
        Me.btnHint.Name = "btnHint"
        Me.btnHint.NormalImage = Nothing
        Me.btnHint.Size = New System.Drawing.Size(198, 24)
        Me.btnHint.TabIndex = 12
        '
        'picConnecting
        '
        Me.picConnecting.Image = Global.AirClient.My.Resources.Resources.img_system
        Me.picConnecting.Location = New System.Drawing.Point(292, 129)
        Me.picConnecting.Name = "picConnecting"
        Me.picConnecting.Size = New System.Drawing.Size(128, 128)
        Me.picConnecting.TabIndex = 13
        Me.picConnecting.TabStop = False
        Me.picConnecting.Visible = False
        '
        'lblStep2
        '
        Me.lblStep2.AccessibleName = "link"
        Me.lblStep2.AutoSize = True
        Me.lblStep2.Enabled = False
        Me.lblStep2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblStep2.Location = New System.Drawing.Point(168, 321)
        Me.lblStep2.Name = "lblStep2"
        Me.lblStep2.Size = New System.Drawing.Size(174, 20)
        Me.lblStep2.TabIndex = 14
        Me.lblStep2.TabStop = True
        Me.lblStep2.Text = "Turn off Find My Phone"
        '
        'btnHintWithLink
        '
        Me.btnHintWithLink.AccDescription = Nothing
        Me.btnHintWithLink.AccName = Nothing
        Me.btnHintWithLink.AccRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnHintWithLink.ButtonText = "We can't verify your iCloud account.Why"
        Me.btnHintWithLink.Link = "Why?"
        Me.btnHintWithLink.Location = New System.Drawing.Point(163, 373)
        Me.btnHintWithLink.Name = "btnHintWithLink"
        Me.btnHintWithLink.NormalImage = Nothing
        Me.btnHintWithLink.Size = New System.Drawing.Size(234, 24)
        Me.btnHintWithLink.TabIndex = 15
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.AirClient.My.Resources.Resources.LOADING_GIF
        Me.PictureBox1.Location = New System.Drawing.Point(259, 129)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.Visible = False
        '
        'frmAirCloudSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 531)
        Me.Controls.Add(Me.btnVerifySetting)
        Me.Controls.Add(Me.btnSkip)
        Me.Controls.Add(Me.lblSubTitle)
        Me.Controls.Add(Me.picSetting)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnHint)
        Me.Controls.Add(Me.picConnecting)
        Me.Controls.Add(Me.lblStep2)
        Me.Controls.Add(Me.btnHintWithLink)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmAirCloudSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.btnHintWithLink, 0)
        Me.Controls.SetChildIndex(Me.lblStep2, 0)
        Me.Controls.SetChildIndex(Me.lblTitle, 0)
        Me.Controls.SetChildIndex(Me.lblSubTitle, 0)
        Me.Controls.SetChildIndex(Me.btnSkip, 0)
        Me.Controls.SetChildIndex(Me.btnVerifySetting, 0)
        Me.Controls.SetChildIndex(Me.btnHint, 0)
        Me.Controls.SetChildIndex(Me.picSetting, 0)
        Me.Controls.SetChildIndex(Me.picConnecting, 0)
        CType(Me.picSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picConnecting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSkip As quameVik.Components.tbButton
    Friend WithEvents btnVerifySetting As quameVik.Components.tbButton
    Friend WithEvents picSetting As System.Windows.Forms.PictureBox
    Friend WithEvents lblSubTitle As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTitle As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHint As quameVik.Components.tbButton
    Friend WithEvents picConnecting As quameVik.Components.tbPictureBox
    Friend WithEvents lblStep2 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHintWithLink As quameVik.Components.tbButtonWithLink
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
