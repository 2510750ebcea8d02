<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAirMirrorSwitchQuality
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意!  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rdbHD = New quameVik.Components.tbRadioButton()
        Me.lblTitle = New quameVik.Components.tbLabel()
        Me.btnCancel = New quameVik.Components.tbButton()
        Me.btnOK = New quameVik.Components.tbButton()
        Me.rdbSD = New quameVik.Components.tbRadioButton()
        Me.rdbLD = New quameVik.Components.tbRadioButton()
        Me.SuspendLayout()
        '
        'rdbHD
        '
        Me.rdbHD.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rdbHD.ContextMenuStrip = Nothing
        Me.rdbHD.Location = New System.Drawing.Point(100, 42)
        Me.rdbHD.Name = "rdbHD"
        Me.rdbHD.Size = New System.Drawing.Size(60, 120)
        Me.rdbHD.TabIndex = 2
        Me.rdbHD.TbColorScheme = quameVik.Components.tbColorSchemes.Light
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTitle.AutoSize = True
        Me.lblTitle.ContextMenuStrip = Nothing
        Me.lblTitle.Location = New System.Drawing.Point(66, 3)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(128, 12)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "$Note.Select_Screen_Quality"
        Me.lblTitle.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTitle.TextColor = System.Drawing.Color.Empty
        Me.lblTitle.TextColorDisabled = System.Drawing.Color.Empty
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnCancel.ContextMenuStrip = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(93, 173)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Radius = 4
        Me.btnCancel.Size = New System.Drawing.Size(73, 30)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.TbThemeStyle = quameVik.Components.tbThemeStyles.Style1
        Me.btnCancel.Text = "$CaptionCommand.Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnOK.ContextMenuStrip = Nothing
        Me.btnOK.Location = New System.Drawing.Point(13, 173)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Radius = 4
        Me.btnOK.Size = New System.Drawing.Size(73, 30)
        Me.btnOK.TabIndex = 5
        Me.btnOK.TbThemeStyle = quameVik.Components.tbThemeStyles.Style3
        Me.btnOK.Text = "$CaptionCommand.OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'rdbSD
        '
        Me.rdbSD.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rdbSD.ContextMenuStrip = Nothing
        Me.rdbSD.Checked = True
        Me.rdbSD.Location = New System.Drawing.Point(180, 42)
        Me.rdbSD.Name = "rdbSD"
        Me.rdbSD.TbColorScheme = quameVik.Components.tbColorSchemes.Light
        Me.rdbSD.Size = New System.Drawing.Size(60, 120)
        Me.rdbSD.TabIndex = 6
        '
        'rdbLD
        '
        Me.rdbLD.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rdbLD.ContextMenuStrip = Nothing
        Me.rdbLD.Location = New System.Drawing.Point(20, 42)
        Me.rdbLD.Name = "rdbLD"
        Me.rdbLD.TbColorScheme = quameVik.Components.tbColorSchemes.Light
        Me.rdbLD.Size = New System.Drawing.Size(60, 120)
        Me.rdbLD.TabIndex = 6
        '
        'ucAirMirrorSwitchQuality
        '
        Me.Controls.Add(Me.rdbLD)
        Me.Controls.Add(Me.rdbSD)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.rdbHD)
        Me.Name = "ucAirMirrorSwitchQuality"
        Me.Size = New System.Drawing.Size(260, 216)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rdbHD As quameVik.Components.tbRadioButton
    Friend WithEvents lblTitle As quameVik.Components.tbLabel
    Friend WithEvents btnCancel As quameVik.Components.tbButton
    Friend WithEvents btnOK As quameVik.Components.tbButton
    Friend WithEvents rdbSD As quameVik.Components.tbRadioButton
    Friend WithEvents rdbLD As quameVik.Components.tbRadioButton

End Class
