<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShareCode
    Inherits quameVik.Components.tbBaseGuiForm

    'Form 重写 Dispose，以清理组件列表。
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
        Me.components = New System.ComponentModel.Container()
        Me.lblAlterNickname = New System.Windows.Forms.Label()
        Me.btnSave = New quameVik.Components.tbButton()
        Me.timAlterNicknameFocus = New System.Windows.Forms.Timer(Me.components)
        Me.lblAlterFailure = New System.Windows.Forms.Label()
        Me.txtAlterNickname = New AirClient.tbTextBoxEx()
        Me.picGuide = New System.Windows.Forms.PictureBox()
        Me.lblShareCode = New System.Windows.Forms.Label()
        Me.lnkGuide = New System.Windows.Forms.LinkLabel()
        Me.picSeperator = New System.Windows.Forms.PictureBox()
        CType(Me.picGuide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeperator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAlterNickname
        '
        Me.lblAlterNickname.AutoSize = True
        Me.lblAlterNickname.Font = New System.Drawing.Font("SimSun", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblAlterNickname.ForeColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lblAlterNickname.Location = New System.Drawing.Point(131, 78)
        Me.lblAlterNickname.Name = "lblAlterNickname"
        Me.lblAlterNickname.Size = New System.Drawing.Size(154, 16)
        Me.lblAlterNickname.TabIndex = 26
        Me.lblAlterNickname.Text = "请输入8位数字分享密码："
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.btnSave.BorderColor = System.Drawing.Color.White
        Me.btnSave.DeafultForeColor = System.Drawing.Color.White
        Me.btnSave.DisableColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.btnSave.Enabled = False
        Me.btnSave.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSave.IsInactive = False
        Me.btnSave.Location = New System.Drawing.Point(133, 125)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(294, 40)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "确定"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'timAlterNicknameFocus
        '
        '
        'lblAlterFailure
        '
        Me.lblAlterFailure.AutoSize = True
        Me.lblAlterFailure.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblAlterFailure.ForeColor = System.Drawing.Color.Red
        Me.lblAlterFailure.Location = New System.Drawing.Point(132, 100)
        Me.lblAlterFailure.Name = "lblAlterFailure"
        Me.lblAlterFailure.Size = New System.Drawing.Size(268, 14)
        Me.lblAlterFailure.TabIndex = 28
        Me.lblAlterFailure.Text = "密码错误112层错误，请检查后重新输入，谢谢"
        Me.lblAlterFailure.Visible = False
        '
        'txtAlterNickname
        '
        Me.txtAlterNickname.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.txtAlterNickname.BorderColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.txtAlterNickname.DeafultForeColor = System.Drawing.Color.Empty
        Me.txtAlterNickname.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtAlterNickname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAlterNickname.Location = New System.Drawing.Point(133, 68)
        Me.txtAlterNickname.Name = "txtAlterNickname"
        Me.txtAlterNickname.Size = New System.Drawing.Size(172, 29)
        Me.txtAlterNickname.TabIndex = 29
        Me.txtAlterNickname.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'picGuide
        '
        Me.picGuide.Image = Global.AirClient.My.Resources.Resources.ic_share_code_guide
        Me.picGuide.InitialImage = Nothing
        Me.picGuide.Location = New System.Drawing.Point(451, 35)
        Me.picGuide.Name = "picGuide"
        Me.picGuide.Size = New System.Drawing.Size(330, 160)
        Me.picGuide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picGuide.TabIndex = 30
        Me.picGuide.TabStop = False
        '
        'lblShareCode
        '
        Me.lblShareCode.AutoSize = True
        Me.lblShareCode.Font = New System.Drawing.Font("Microsoft YaHei", 22.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblShareCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lblShareCode.Location = New System.Drawing.Point(24, 15)
        Me.lblShareCode.Name = "lblShareCode"
        Me.lblShareCode.Size = New System.Drawing.Size(407, 30)
        Me.lblShareCode.TabIndex = 31
        Me.lblShareCode.Text = "请输入8-20位密码，提供免费升级服务"
        '
        'lnkGuide
        '
        Me.lnkGuide.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lnkGuide.Font = New System.Drawing.Font("Microsoft YaHei", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lnkGuide.LinkArea = New System.Windows.Forms.LinkArea(2, 8)
        Me.lnkGuide.LinkColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lnkGuide.Location = New System.Drawing.Point(53, 192)
        Me.lnkGuide.Name = "lnkGuide"
        Me.lnkGuide.Size = New System.Drawing.Size(247, 19)
        Me.lnkGuide.TabIndex = 32
        Me.lnkGuide.TabStop = True
        Me.lnkGuide.Text = "分享密码怎么用？"
        Me.lnkGuide.UseCompatibleTextRendering = True
        '
        'picSeperator
        '
        Me.picSeperator.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.picSeperator.Location = New System.Drawing.Point(0, 216)
        Me.picSeperator.Name = "picSeperator"
        Me.picSeperator.Size = New System.Drawing.Size(932, 1)
        Me.picSeperator.TabIndex = 33
        Me.picSeperator.TabStop = False
        '
        'frmShareCode
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(932, 217)
        Me.Controls.Add(Me.picSeperator)
        Me.Controls.Add(Me.lnkGuide)
        Me.Controls.Add(Me.lblShareCode)
        Me.Controls.Add(Me.picGuide)
        Me.Controls.Add(Me.txtAlterNickname)
        Me.Controls.Add(Me.lblAlterFailure)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblAlterNickname)
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmShareCode"
        Me.Text = "设置分享密码"
        Me.TextIconResourceKey = "icon_nav_share_code"
        CType(Me.picGuide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeperator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAlterNickname As System.Windows.Forms.Label
    Friend WithEvents btnSave As quameVik.Components.tbButton
    Friend WithEvents timAlterNicknameFocus As System.Windows.Forms.Timer
    Friend WithEvents lblAlterFailure As System.Windows.Forms.Label
    Friend WithEvents txtAlterNickname As tbTextBoxEx
    Friend WithEvents picGuide As System.Windows.Forms.PictureBox
    Friend WithEvents lblShareCode As System.Windows.Forms.Label
    Friend WithEvents lnkGuide As System.Windows.Forms.LinkLabel
    Friend WithEvents picSeperator As System.Windows.Forms.PictureBox
End Class
