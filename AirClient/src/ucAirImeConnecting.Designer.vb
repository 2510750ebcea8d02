<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAirImeConnecting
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
        Me.lblConnecting = New System.Windows.Forms.Label()
        Me.picConnecting = New System.Windows.Forms.PictureBox()
        Me.pnlMain = New System.Windows.Forms.Panel()
        CType(Me.picConnecting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblConnecting
        '
        Me.lblConnecting.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConnecting.AutoSize = False
        Me.lblConnecting.ForeColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.lblConnecting.Location = New System.Drawing.Point(115, 273)
        Me.lblConnecting.Name = "lblConnecting"
        Me.lblConnecting.Size = New System.Drawing.Size(370, 50)
        Me.lblConnecting.TabIndex = 1
        Me.lblConnecting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picConnecting
        '
        Me.picConnecting.Location = New System.Drawing.Point(240, 138)
        Me.picConnecting.Name = "picConnecting"
        Me.picConnecting.Size = New System.Drawing.Size(120, 120)
        Me.picConnecting.TabIndex = 2
        Me.picConnecting.TabStop = False
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.lblConnecting)
        Me.pnlMain.Controls.Add(Me.picConnecting)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(600, 400)
        Me.pnlMain.TabIndex = 2
        '
        'ucAirImeConnecting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "ucAirImeConnecting"
        Me.Size = New System.Drawing.Size(600, 400)
        CType(Me.picConnecting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblConnecting As System.Windows.Forms.Label
    Friend WithEvents picConnecting As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMain As System.Windows.Forms.Panel

End Class
