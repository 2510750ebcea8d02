<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAirTabControl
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picUserIcon = New System.Windows.Forms.PictureBox()
        Me.lblUserName = New quameVik.Components.tbLabel()
        Me.atcTabControl = New AirClient.AirTabControl()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.pnlDialog = New quameVik.Components.tbPanel()
        Me.pnlTop = New quameVik.Components.tbPanel()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlAirCloud = New quameVik.Components.tbPanel()
        Me.pnlFileManagement = New quameVik.Components.tbPanel()
        Me.btnEdit = New quameVik.Components.tbButtonEx()
        Me.txtEditName = New quameVik.Components.tbTextBox()
        Me.picUnderLine = New System.Windows.Forms.PictureBox()
        Me.picLoading = New System.Windows.Forms.PictureBox()
        Me.pnlPhoneCall = New quameVik.Components.tbPanel()
        Me.btnClose = New quameVik.Components.tbButton()
        Me.SuspendLayout()
        '
        'picUserIcon
        '
        Me.picUserIcon.Name = "picUserIcon"
        '
        'lblUserName
        '
        Me.lblUserName.Name = "lblUserName"
        '
        'atcTabControl
        '
        Me.atcTabControl.Name = "atcTabControl"
        '
        'pnlMain
        '
        Me.pnlMain.Name = "pnlMain"
        '
        'Button4
        '
        Me.Button4.Name = "Button4"
        '
        'Button3
        '
        Me.Button3.Name = "Button3"
        '
        'Button2
        '
        Me.Button2.Name = "Button2"
        '
        'Button1
        '
        Me.Button1.Name = "Button1"
        '
        'pnlDialog
        '
        Me.pnlDialog.Name = "pnlDialog"
        '
        'pnlTop
        '
        Me.pnlTop.Name = "pnlTop"
        '
        'tlpMain
        '
        Me.tlpMain.Name = "tlpMain"
        '
        'pnlAirCloud
        '
        Me.pnlAirCloud.Name = "pnlAirCloud"
        '
        'pnlFileManagement
        '
        Me.pnlFileManagement.Name = "pnlFileManagement"
        '
        'btnEdit
        '
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnEdit.Width = 80
        Me.btnEdit.Text = "Rename"
        '
        'txtEditName
        '
        Me.txtEditName.Name = "txtEditName"
        Me.txtEditName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEditName.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.Width = 36
        Me.btnClose.Text = "×"
        '
        'picUnderLine
        '
        Me.picUnderLine.Name = "picUnderLine"
        '
        'picLoading
        '
        Me.picLoading.Name = "picLoading"
        '
        'pnlPhoneCall
        '
        Me.pnlPhoneCall.Name = "pnlPhoneCall"
        '
        'frmAirTabControl
        '
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFileManagement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAirCloud.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPhoneCall.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDialog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.atcTabControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.atcTabControl.Height = 34
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Height = 36
        Me.lblUserName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTop.Controls.Add(Me.lblUserName)
        Me.pnlTop.Controls.Add(Me.txtEditName)
        Me.pnlTop.Controls.Add(Me.btnEdit)
        Me.pnlTop.Controls.Add(Me.btnClose)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlFileManagement)
        Me.Controls.Add(Me.pnlAirCloud)
        Me.Controls.Add(Me.pnlPhoneCall)
        Me.Controls.Add(Me.pnlDialog)
        Me.Controls.Add(Me.atcTabControl)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "frmAirTabControl"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents picUserIcon As PictureBox
    Friend WithEvents lblUserName As quameVik.Components.tbLabel
    Friend WithEvents atcTabControl As AirClient.AirTabControl

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pnlDialog As quameVik.Components.tbPanel
    Friend WithEvents pnlTop As quameVik.Components.tbPanel
    Friend WithEvents tlpMain As TableLayoutPanel
    Friend WithEvents pnlAirCloud As quameVik.Components.tbPanel
    Friend WithEvents pnlFileManagement As quameVik.Components.tbPanel
    Friend WithEvents btnEdit As quameVik.Components.tbButtonEx
    Friend WithEvents txtEditName As quameVik.Components.tbTextBox
    Friend WithEvents picUnderLine As PictureBox
    Friend WithEvents picLoading As PictureBox
    Friend WithEvents pnlPhoneCall As quameVik.Components.tbPanel
    Friend WithEvents btnClose As quameVik.Components.tbButton
End Class
