<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKnockOut
    Inherits AirClient.frmAirBase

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
        Me.components = New System.ComponentModel.Container
        Me.lnkMsg = New System.Windows.Forms.LinkLabel
        Me.picAirdroid = New quameVik.Components.tbPictureBox
        Me.btnOK = New quameVik.Components.tbButton
        Me.btnCancel = New quameVik.Components.tbButton
        Me.btnmini = New quameVik.Components.tbButton
        Me.btnclose = New quameVik.Components.tbButton
        CType(Me.picAirdroid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lnkMsg
        '
        Me.lnkMsg.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lnkMsg.AutoSize = True
        Me.lnkMsg.BackColor = System.Drawing.Color.Transparent
        Me.lnkMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.lnkMsg.LinkColor = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lnkMsg.Location = New System.Drawing.Point(278, 33)
        Me.lnkMsg.Name = "lnkMsg"
        Me.lnkMsg.Size = New System.Drawing.Size(313, 17)
        Me.lnkMsg.TabIndex = 0
        Me.lnkMsg.TabStop = True
        Me.lnkMsg.Text = "Kicked out by the other device.(203.0.113.50)"
        '
        'picAirdroid
        '
        Me.picAirdroid.BackColor = System.Drawing.Color.Transparent
        Me.picAirdroid.Location = New System.Drawing.Point(39, 20)
        Me.picAirdroid.Name = "picAirdroid"
        Me.picAirdroid.Size = New System.Drawing.Size(150, 50)
        Me.picAirdroid.State = quameVik.Components.ImageState.[Default]
        Me.picAirdroid.TabIndex = 1
        Me.picAirdroid.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.BaseImage = Nothing
        Me.btnOK.BdrMouseBackgroundImage = Nothing
        Me.btnOK.BdrMouseOverBackgroundImage = Nothing
        Me.btnOK.BdrNormalBackgroundImage = Nothing
        Me.btnOK.ColorScheme = quameVik.Components.ControlColors.Green
        Me.btnOK.ColorSchemeOverride = Nothing
        Me.btnOK.DrawFocusRectangle = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(405, 89)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 26)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "Reconnect"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BaseImage = Nothing
        Me.btnCancel.BdrMouseBackgroundImage = Nothing
        Me.btnCancel.BdrMouseOverBackgroundImage = Nothing
        Me.btnCancel.BdrNormalBackgroundImage = Nothing
        Me.btnCancel.ColorScheme = quameVik.Components.ControlColors.Grey
        Me.btnCancel.ColorSchemeOverride = Nothing
        Me.btnCancel.DrawFocusRectangle = False
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(511, 89)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(57, 26)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Exit"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnmini
        '
        Me.btnmini.BackColor = System.Drawing.Color.Transparent
        Me.btnmini.BaseImage = Nothing
        Me.btnmini.BdrMouseBackgroundImage = Nothing
        Me.btnmini.BdrMouseOverBackgroundImage = Nothing
        Me.btnmini.BdrNormalBackgroundImage = Nothing
        Me.btnmini.ColorScheme = quameVik.Components.ControlColors.Green
        Me.btnmini.ColorSchemeOverride = Nothing
        Me.btnmini.DrawFocusRectangle = False
        Me.btnmini.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.btnmini.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnmini.ForeColor = System.Drawing.Color.White
        Me.btnmini.Location = New System.Drawing.Point(533, 12)
        Me.btnmini.Name = "btnmini"
        Me.btnmini.Size = New System.Drawing.Size(17, 17)
        Me.btnmini.TabIndex = 4
        Me.btnmini.Text = "_"
        Me.btnmini.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnmini.UseVisualStyleBackColor = False
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.Color.Transparent
        Me.btnclose.BaseImage = Nothing
        Me.btnclose.BdrMouseBackgroundImage = Nothing
        Me.btnclose.BdrMouseOverBackgroundImage = Nothing
        Me.btnclose.BdrNormalBackgroundImage = Nothing
        Me.btnclose.ColorScheme = quameVik.Components.ControlColors.Grey
        Me.btnclose.ColorSchemeOverride = Nothing
        Me.btnclose.DrawFocusRectangle = False
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.btnclose.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnclose.ForeColor = System.Drawing.Color.White
        Me.btnclose.Location = New System.Drawing.Point(556, 12)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(17, 17)
        Me.btnclose.TabIndex = 5
        Me.btnclose.Text = "×"
        Me.btnclose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnclose.UseVisualStyleBackColor = False
        '
        'frmKnockOut
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(580, 140)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnmini)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lnkMsg)
        Me.Controls.Add(Me.picAirdroid)
        Me.Name = "frmKnockOut"
        Me.Text = "Disconnected"
        CType(Me.picAirdroid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnkMsg As System.Windows.Forms.LinkLabel
    Friend WithEvents picAirdroid As quameVik.Components.tbPictureBox
    Friend WithEvents btnOK As quameVik.Components.tbButton
    Friend WithEvents btnCancel As quameVik.Components.tbButton
    Friend WithEvents btnmini As quameVik.Components.tbButton
    Friend WithEvents btnclose As quameVik.Components.tbButton
End Class
