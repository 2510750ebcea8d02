<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucNotSupportDevice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucNotSupportDevice))
        Me.picHintImage = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlSeparateLine = New System.Windows.Forms.Panel()
        CType(Me.picHintImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picHintImage
        '
        Me.picHintImage.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.picHintImage.BackColor = System.Drawing.Color.Transparent
        Me.picHintImage.BackgroundImage = CType(resources.GetObject("picHintImage.BackgroundImage"), System.Drawing.Image)
        Me.picHintImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picHintImage.InitialImage = Nothing
        Me.picHintImage.Location = New System.Drawing.Point(95, 11)
        Me.picHintImage.Name = "picHintImage"
        Me.picHintImage.Size = New System.Drawing.Size(128, 128)
        Me.picHintImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHintImage.TabIndex = 10
        Me.picHintImage.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!)
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(3, 167)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(314, 21)
        Me.lblTitle.TabIndex = 11
        Me.lblTitle.Text = "ag_Not_support_device"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSeparateLine
        '
        Me.pnlSeparateLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pnlSeparateLine.Location = New System.Drawing.Point(0, 160)
        Me.pnlSeparateLine.Name = "pnlSeparateLine"
        Me.pnlSeparateLine.Size = New System.Drawing.Size(323, 1)
        Me.pnlSeparateLine.TabIndex = 21
        '
        'ucNotSupportDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlSeparateLine)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.picHintImage)
        Me.Name = "ucNotSupportDevice"
        Me.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.Size = New System.Drawing.Size(323, 200)
        CType(Me.picHintImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents picHintImage As PictureBox
    Friend WithEvents lblTitle As Label
    Friend WithEvents pnlSeparateLine As Panel
End Class
