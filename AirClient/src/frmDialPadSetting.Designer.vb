<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDialPadSetting
    Inherits quameVik.Components.tbBaseGuiForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlSetting = New quameVik.Components.tbPanel()
        Me.lblSettingTitle = New System.Windows.Forms.LinkLabel()
        Me.cbxWaitTime = New System.Windows.Forms.ComboBox()
        Me.pnlSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSetting
        '
        Me.pnlSetting.BackColor = System.Drawing.Color.White
        Me.pnlSetting.Controls.Add(Me.cbxWaitTime)
        Me.pnlSetting.Controls.Add(Me.lblSettingTitle)
        Me.pnlSetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSetting.Location = New System.Drawing.Point(0, 0)
        Me.pnlSetting.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlSetting.Name = "pnlSetting"
        Me.pnlSetting.Padding = New System.Windows.Forms.Padding(2, 10, 2, 2)
        Me.pnlSetting.Size = New System.Drawing.Size(334, 130)
        Me.pnlSetting.TabIndex = 0
        '
        'lblSettingTitle
        '
        Me.lblSettingTitle.ActiveLinkColor = System.Drawing.Color.AliceBlue
        Me.lblSettingTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSettingTitle.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblSettingTitle.LinkColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lblSettingTitle.Location = New System.Drawing.Point(2, 10)
        Me.lblSettingTitle.Name = "lblSettingTitle"
        Me.lblSettingTitle.Size = New System.Drawing.Size(330, 20)
        Me.lblSettingTitle.TabIndex = 0
        Me.lblSettingTitle.TabStop = True
        Me.lblSettingTitle.Text = "等待时间"
        Me.lblSettingTitle.UseCompatibleTextRendering = True
        '
        'cbxWaitTime
        '
        Me.cbxWaitTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbxWaitTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxWaitTime.Location = New System.Drawing.Point(2, 30)
        Me.cbxWaitTime.Margin = New System.Windows.Forms.Padding(2)
        Me.cbxWaitTime.Name = "cbxWaitTime"
        Me.cbxWaitTime.Size = New System.Drawing.Size(330, 23)
        Me.cbxWaitTime.TabIndex = 1
        '
        'frmDialPadSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(334, 130)
        Me.Controls.Add(Me.pnlSetting)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDialPadSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "设置"
        Me.pnlSetting.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlSetting As quameVik.Components.tbPanel
    Friend WithEvents lblSettingTitle As LinkLabel
    Friend WithEvents cbxWaitTime As ComboBox
End Class
