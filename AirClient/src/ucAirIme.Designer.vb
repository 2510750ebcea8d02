<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAirIme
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucAirIme))
        Me.pnlTools = New quameVik.Components.tbPanel()
        Me.btnClose = New quameVik.Components.tbButton()
        Me.lblModelName = New quameVik.Components.tbLabel()
        Me.pnlTools.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTools
        '
        Me.pnlTools.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlTools.BorderColor = System.Drawing.Color.Transparent
        Me.pnlTools.Controls.Add(Me.btnClose)
        Me.pnlTools.Controls.Add(Me.lblModelName)
        Me.pnlTools.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTools.Location = New System.Drawing.Point(0, 0)
        Me.pnlTools.Name = "pnlTools"
        Me.pnlTools.Radius = 0
        Me.pnlTools.Size = New System.Drawing.Size(412, 38)
        Me.pnlTools.TabIndex = 9
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.DefaultImg = CType(resources.GetObject("btnClose.DefaultImg"), System.Drawing.Image)
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.EllipsisText = Nothing
        Me.btnClose.EndEllipsis = False
        Me.btnClose.FocusedText = False
        Me.btnClose.HoverImg = CType(resources.GetObject("btnClose.HoverImg"), System.Drawing.Image)
        Me.btnClose.IsFocused = False
        Me.btnClose.IsHover = False
        Me.btnClose.IsPressed = False
        Me.btnClose.Location = New System.Drawing.Point(382, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.ParentContextMenuStrip = Nothing
        Me.btnClose.PressedImg = CType(resources.GetObject("btnClose.PressedImg"), System.Drawing.Image)
        Me.btnClose.ReadOnyPressEffect = False
        Me.btnClose.SeeHand = True
        Me.btnClose.Size = New System.Drawing.Size(30, 38)
        Me.btnClose.STIndex = 3
        Me.btnClose.TabIndex = 6
        '
        'lblModelName
        '
        Me.lblModelName.BackColor = System.Drawing.Color.Transparent
        Me.lblModelName.BindToTextBox = Nothing
        Me.lblModelName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblModelName.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblModelName.IsTextWrap = True
        Me.lblModelName.Location = New System.Drawing.Point(0, 0)
        Me.lblModelName.Name = "lblModelName"
        Me.lblModelName.RightSpacing = 0
        Me.lblModelName.Size = New System.Drawing.Size(412, 38)
        Me.lblModelName.TabIndex = 0
        Me.lblModelName.Text = "Vivo Y33s"
        Me.lblModelName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucAirIme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Controls.Add(Me.pnlTools)
        Me.Name = "ucAirIme"
        Me.Size = New System.Drawing.Size(412, 570)
        Me.pnlTools.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTools As quameVik.Components.tbPanel
    Friend WithEvents btnClose As quameVik.Components.tbButton
    Friend WithEvents lblModelName As quameVik.Components.tbLabel
End Class
