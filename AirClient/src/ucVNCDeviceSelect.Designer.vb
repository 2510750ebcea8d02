<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucVNCDeviceSelect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucVNCDeviceSelect))
        Me.picDeviceSelect = New System.Windows.Forms.PictureBox()
        Me.lblSelectDevice = New System.Windows.Forms.Label()
        Me.mcpMoveCloud = New AirClient.tbMoveCloudPanelEx()
        Me.pnlDeviceSelect = New System.Windows.Forms.Panel()
        CType(Me.picDeviceSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDeviceSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'picDeviceSelect
        '
        resources.ApplyResources(Me.picDeviceSelect, "picDeviceSelect")
        Me.picDeviceSelect.Name = "picDeviceSelect"
        Me.picDeviceSelect.TabStop = False
        '
        'lblSelectDevice
        '
        resources.ApplyResources(Me.lblSelectDevice, "lblSelectDevice")
        Me.lblSelectDevice.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectDevice.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblSelectDevice.Name = "lblSelectDevice"
        '
        'mcpMoveCloud
        '
        resources.ApplyResources(Me.mcpMoveCloud, "mcpMoveCloud")
        Me.mcpMoveCloud.BGColor = System.Drawing.Color.LightSteelBlue
        Me.mcpMoveCloud.BGColor2 = System.Drawing.Color.SteelBlue
        Me.mcpMoveCloud.Name = "mcpMoveCloud"
        '
        'pnlDeviceSelect
        '
        resources.ApplyResources(Me.pnlDeviceSelect, "pnlDeviceSelect")
        Me.pnlDeviceSelect.Name = "pnlDeviceSelect"
        '
        'ucVNCDeviceSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.mcpMoveCloud)
        Me.Controls.Add(Me.pnlDeviceSelect)
        Me.Controls.Add(Me.lblSelectDevice)
        Me.Controls.Add(Me.picDeviceSelect)
        Me.Name = "ucVNCDeviceSelect"
        CType(Me.picDeviceSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDeviceSelect.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picDeviceSelect As System.Windows.Forms.PictureBox
    Friend WithEvents lblSelectDevice As System.Windows.Forms.Label
    Friend WithEvents mcpMoveCloud As AirClient.tbMoveCloudPanelEx
    Friend WithEvents pnlDeviceSelect As System.Windows.Forms.Panel

End Class
