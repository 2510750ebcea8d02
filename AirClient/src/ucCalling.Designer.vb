<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucCalling
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.picAvatar = New quameVik.Components.tbPictureBox()
        Me.lblPhoneNumber = New quameVik.Components.tbLabel()
        Me.lblTip = New quameVik.Components.tbLabel()
        Me.pnlMain = New quameVik.Components.tbPanel()
        Me.picCalling = New quameVik.Components.tbPictureBox()
        Me.lblName = New quameVik.Components.tbLabel()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCalling, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picAvatar
        '
        Me.picAvatar.Dock = System.Windows.Forms.DockStyle.Top
        Me.picAvatar.Location = New System.Drawing.Point(0, 30)
        Me.picAvatar.Name = "picAvatar"
        Me.picAvatar.Size = New System.Drawing.Size(354, 243)
        Me.picAvatar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAvatar.TabIndex = 0
        Me.picAvatar.TabStop = False
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.AnchorBrush = Nothing
        Me.lblPhoneNumber.AutoSize = True
        Me.lblPhoneNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneNumber.Font = New System.Drawing.Font("Microsoft JhengHei UI", 25.0!, System.Drawing.FontStyle.Regular)
        Me.lblPhoneNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.lblPhoneNumber.Location = New System.Drawing.Point(116, 75)
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Size = New System.Drawing.Size(112, 48)
        Me.lblPhoneNumber.TabIndex = 0
        Me.lblPhoneNumber.Text = "1234567"
        '
        'lblTip
        '
        Me.lblTip.AnchorBrush = Nothing
        Me.lblTip.BackColor = System.Drawing.Color.Transparent
        Me.lblTip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTip.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTip.Font = New System.Drawing.Font("Microsoft JhengHei UI", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblTip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblTip.Location = New System.Drawing.Point(0, 0)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(354, 30)
        Me.lblTip.TabIndex = 6
        Me.lblTip.Text = "Calling"
        Me.lblTip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.BackgroundImage = Nothing
        Me.pnlMain.BorderColor = System.Drawing.Color.FromArgb(CType(CType(151, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.pnlMain.BorderRadius = 1!
        Me.pnlMain.Location = New System.Drawing.Point(28, 150)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(300, 1)
        Me.pnlMain.TabIndex = 1
        '
        'picCalling
        '
        Me.picCalling.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCalling.BackColor = System.Drawing.Color.Transparent
        Me.picCalling.Location = New System.Drawing.Point(149, 1)
        Me.picCalling.Name = "picCalling"
        Me.picCalling.Size = New System.Drawing.Size(56, 56)
        Me.picCalling.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picCalling.TabIndex = 2
        Me.picCalling.TabStop = False
        '
        'lblName
        '
        Me.lblName.AnchorBrush = Nothing
        Me.lblName.AutoEllipsis = True
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Microsoft JhengHei UI", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.lblName.Location = New System.Drawing.Point(85, 36)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(182, 31)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "Calling Name"
        '
        'ucCalling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Controls.Add(Me.lblPhoneNumber)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.picAvatar)
        Me.Controls.Add(Me.lblTip)
        Me.Controls.Add(Me.picCalling)
        Me.Name = "ucCalling"
        Me.Size = New System.Drawing.Size(354, 273)
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCalling, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents picAvatar As quameVik.Components.tbPictureBox
    Friend WithEvents lblPhoneNumber As quameVik.Components.tbLabel
    Friend WithEvents lblTip As quameVik.Components.tbLabel
    Friend WithEvents pnlMain As quameVik.Components.tbPanel
    Friend WithEvents picCalling As quameVik.Components.tbPictureBox
    Friend WithEvents lblName As quameVik.Components.tbLabel

End Class
