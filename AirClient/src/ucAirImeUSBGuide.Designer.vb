<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucAirImeUSBGuide
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.picAutoSwitch = New quameVik.Components.tbPictureBox()
        Me.lblTitle = New System.Windows.Forms.LinkLabel()
        Me.lblSubTitle = New System.Windows.Forms.LinkLabel()
        Me.btnStartUSB = New quameVik.Components.tbButton()
        Me.btnSkip = New quameVik.Components.tbButton()
        Me.picConnecting = New quameVik.Components.tbPictureBox()
        Me.btnHint = New quameVik.Components.tbButton()
        Me.SuspendLayout()
        '
        'picAutoSwitch
        '
        Me.picAutoSwitch.Location = New System.Drawing.Point(60, 60)
        Me.picAutoSwitch.Name = "picAutoSwitch"
        Me.picAutoSwitch.Size = New System.Drawing.Size(120, 120)
        Me.picAutoSwitch.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!)
        Me.lblTitle.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.lblTitle.Location = New System.Drawing.Point(60, 195)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(400, 26)
        Me.lblTitle.TabIndex = 0
        '
        'lblSubTitle
        '
        Me.lblSubTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblSubTitle.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.lblSubTitle.Location = New System.Drawing.Point(60, 225)
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Size = New System.Drawing.Size(400, 36)
        Me.lblSubTitle.TabIndex = 1
        '
        'btnStartUSB
        '
        Me.btnStartUSB.Location = New System.Drawing.Point(60, 280)
        Me.btnStartUSB.Name = "btnStartUSB"
        Me.btnStartUSB.PaintType = quameVik.Components.PaintStyle.BorderFill
        Me.btnStartUSB.Size = New System.Drawing.Size(100, 40)
        Me.btnStartUSB.TabIndex = 2
        Me.btnStartUSB.Text = "Start"
        '
        'btnSkip
        '
        Me.btnSkip.Location = New System.Drawing.Point(180, 280)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(100, 40)
        Me.btnSkip.TabIndex = 3
        Me.btnSkip.Text = "Skip"
        '
        'picConnecting
        '
        Me.picConnecting.Location = New System.Drawing.Point(60, 60)
        Me.picConnecting.Name = "picConnecting"
        Me.picConnecting.Size = New System.Drawing.Size(120, 120)
        Me.picConnecting.TabStop = False
        Me.picConnecting.Visible = False
        '
        'btnHint
        '
        Me.btnHint.Location = New System.Drawing.Point(60, 195)
        Me.btnHint.Name = "btnHint"
        Me.btnHint.Size = New System.Drawing.Size(300, 37)
        Me.btnHint.TabIndex = 4
        Me.btnHint.Visible = False
        '
        'ucAirImeUSBGuide
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picAutoSwitch)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblSubTitle)
        Me.Controls.Add(Me.btnStartUSB)
        Me.Controls.Add(Me.btnSkip)
        Me.Controls.Add(Me.picConnecting)
        Me.Controls.Add(Me.btnHint)
        Me.Name = "ucAirImeUSBGuide"
        Me.Size = New System.Drawing.Size(600, 400)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents picAutoSwitch As quameVik.Components.tbPictureBox
    Friend WithEvents lblTitle As LinkLabel
    Friend WithEvents lblSubTitle As LinkLabel
    Friend WithEvents btnHint As quameVik.Components.tbButton
    Friend WithEvents picConnecting As quameVik.Components.tbPictureBox
    Friend WithEvents btnSkip As quameVik.Components.tbButton
    Friend WithEvents btnStartUSB As quameVik.Components.tbButton

End Class
