<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Me.btnMini = New quameVik.Components.tbButton()
        Me.btnClose = New quameVik.Components.tbButton()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblAbout = New System.Windows.Forms.Label()
        Me.btnOfficialWebsite = New quameVik.Components.tbButton()
        Me.btnPrivacyPolicy = New quameVik.Components.tbButton()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.btnHelp = New quameVik.Components.tbButton()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.btnUpdate = New quameVik.Components.tbButton()
        Me.lblContext = New System.Windows.Forms.LinkLabel()
        Me.lblReserved = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnMini
        '
        Me.btnMini.Location = New System.Drawing.Point(340, 8)
        Me.btnMini.Size = New System.Drawing.Size(24, 24)
        Me.btnMini.Text = "_"
        Me.btnMini.Name = "btnMini"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(368, 8)
        Me.btnClose.Size = New System.Drawing.Size(24, 24)
        Me.btnClose.Text = "×"
        Me.btnClose.Name = "btnClose"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft YaHei", 15.0!)
        Me.lblTitle.Location = New System.Drawing.Point(20, 40)
        Me.lblTitle.Size = New System.Drawing.Size(360, 32)
        Me.lblTitle.Text = "AirClient"
        Me.lblTitle.Name = "lblTitle"
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(20, 76)
        Me.lblVersion.Size = New System.Drawing.Size(360, 20)
        Me.lblVersion.Name = "lblVersion"
        '
        'lblAbout
        '
        Me.lblAbout.Location = New System.Drawing.Point(20, 100)
        Me.lblAbout.Size = New System.Drawing.Size(360, 36)
        Me.lblAbout.Text = "Your phones on your computer: files, messages, contacts, calls and notifications."
        Me.lblAbout.Name = "lblAbout"
        '
        'btnOfficialWebsite
        '
        Me.btnOfficialWebsite.Location = New System.Drawing.Point(20, 144)
        Me.btnOfficialWebsite.Size = New System.Drawing.Size(170, 26)
        Me.btnOfficialWebsite.Text = "Official website"
        Me.btnOfficialWebsite.Name = "btnOfficialWebsite"
        '
        'btnPrivacyPolicy
        '
        Me.btnPrivacyPolicy.Location = New System.Drawing.Point(210, 144)
        Me.btnPrivacyPolicy.Size = New System.Drawing.Size(170, 26)
        Me.btnPrivacyPolicy.Text = "Privacy policy"
        Me.btnPrivacyPolicy.Name = "btnPrivacyPolicy"
        '
        'lblHelp
        '
        Me.lblHelp.Location = New System.Drawing.Point(20, 182)
        Me.lblHelp.Size = New System.Drawing.Size(250, 26)
        Me.lblHelp.Text = "Questions about using it?"
        Me.lblHelp.Name = "lblHelp"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(280, 182)
        Me.btnHelp.Size = New System.Drawing.Size(100, 26)
        Me.btnHelp.Text = "Help"
        Me.btnHelp.Name = "btnHelp"
        '
        'lblUpdate
        '
        Me.lblUpdate.Location = New System.Drawing.Point(20, 216)
        Me.lblUpdate.Size = New System.Drawing.Size(250, 26)
        Me.lblUpdate.Text = "Get the latest version"
        Me.lblUpdate.Name = "lblUpdate"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(280, 216)
        Me.btnUpdate.Size = New System.Drawing.Size(100, 26)
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.Name = "btnUpdate"
        '
        'lblContext
        '
        Me.lblContext.Location = New System.Drawing.Point(20, 252)
        Me.lblContext.Size = New System.Drawing.Size(360, 20)
        Me.lblContext.Name = "lblContext"
        '
        'lblReserved
        '
        Me.lblReserved.Location = New System.Drawing.Point(20, 272)
        Me.lblReserved.Size = New System.Drawing.Size(360, 20)
        Me.lblReserved.Text = "All rights reserved."
        Me.lblReserved.Name = "lblReserved"
        '
        'frmAbout
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(400, 300)
        Me.Controls.Add(Me.btnMini)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblAbout)
        Me.Controls.Add(Me.btnOfficialWebsite)
        Me.Controls.Add(Me.btnPrivacyPolicy)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.lblUpdate)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.lblContext)
        Me.Controls.Add(Me.lblReserved)
        Me.Name = "frmAbout"
        Me.Text = "About"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnMini As quameVik.Components.tbButton
    Friend WithEvents btnClose As quameVik.Components.tbButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnOfficialWebsite As quameVik.Components.tbButton
    Friend WithEvents btnPrivacyPolicy As quameVik.Components.tbButton
    Friend WithEvents lblReserved As System.Windows.Forms.Label
    Friend WithEvents lblContext As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHelp As quameVik.Components.tbButton
    Friend WithEvents btnUpdate As quameVik.Components.tbButton
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblAbout As System.Windows.Forms.Label
End Class
