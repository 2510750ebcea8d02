<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAdvertisement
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucAdvertisement))
        Me.pnlMain = New quameVik.Components.tbPictureBox()
        Me.tmrSwitch = New System.Windows.Forms.Timer(Me.components)
        Me.btnPre = New quameVik.Components.tbButton()
        Me.btnNext = New quameVik.Components.tbButton()
        Me.tmrMouseLocation = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'pnlMain
        '
        resources.ApplyResources(Me.pnlMain, "pnlMain")
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.TabStop = False
        '
        'tmrSwitch
        '
        Me.tmrSwitch.Enabled = True
        Me.tmrSwitch.Interval = 10000
        '
        'btnPre
        '
        Me.btnPre.AllowDrop = True
        resources.ApplyResources(Me.btnPre, "btnPre")
        Me.btnPre.Border = System.Drawing.Color.Empty
        Me.btnPre.DromEnterColor = System.Drawing.Color.Empty
        Me.btnPre.EnterColor = System.Drawing.Color.Empty
        Me.btnPre.LeaveColor = System.Drawing.Color.Empty
        Me.btnPre.Name = "btnPre"
        Me.btnPre.ShowDisable = False
        Me.btnPre.ShowFocus = False
        '
        'btnNext
        '
        Me.btnNext.AllowDrop = True
        resources.ApplyResources(Me.btnNext, "btnNext")
        Me.btnNext.Border = System.Drawing.Color.Empty
        Me.btnNext.DromEnterColor = System.Drawing.Color.Empty
        Me.btnNext.EnterColor = System.Drawing.Color.Empty
        Me.btnNext.LeaveColor = System.Drawing.Color.Empty
        Me.btnNext.Name = "btnNext"
        Me.btnNext.ShowDisable = False
        Me.btnNext.ShowFocus = False
        '
        'tmrMouseLocation
        '
        Me.tmrMouseLocation.Interval = 500
        '
        'ucAdvertisement
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPre)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "ucAdvertisement"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As quameVik.Components.tbPictureBox
    Friend WithEvents tmrSwitch As System.Windows.Forms.Timer
    Friend WithEvents btnPre As quameVik.Components.tbButton
    Friend WithEvents btnNext As quameVik.Components.tbButton
    Friend WithEvents tmrMouseLocation As System.Windows.Forms.Timer

End Class
