<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucVNCTop
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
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
        Me.lblTopText = New System.Windows.Forms.Label()
        Me.btnMini = New quameVik.Components.tbButton()
        Me.btnClose = New quameVik.Components.tbButton()
        Me.btnMax = New quameVik.Components.tbButton()
        Me.btnIn = New quameVik.Components.tbButton()
        Me.pnlRecordTime = New System.Windows.Forms.Panel()
        Me.lblRecordTime = New System.Windows.Forms.Label()
        Me.picRecordTime = New System.Windows.Forms.PictureBox()
        Me.pnlRecordTime.SuspendLayout()
        CType(Me.picRecordTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTopText
        '
        Me.lblTopText.BackColor = System.Drawing.Color.Transparent
        Me.lblTopText.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTopText.Font = New System.Drawing.Font("Microsoft YaHei", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTopText.Location = New System.Drawing.Point(57, 0)
        Me.lblTopText.Name = "lblTopText"
        Me.lblTopText.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.lblTopText.Size = New System.Drawing.Size(112, 25)
        Me.lblTopText.TabIndex = 1
        Me.lblTopText.Text = "远程协助"
        Me.lblTopText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMini
        '
        Me.btnMini.BackColor = System.Drawing.Color.Transparent
        Me.btnMini.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMini.Image = Nothing
        Me.btnMini.ImageNormal = Nothing
        Me.btnMini.ImageState = quameVik.Components.ImageState.Normal
        Me.btnMini.Location = New System.Drawing.Point(359, 0)
        Me.btnMini.Name = "btnMini"
        Me.btnMini.Size = New System.Drawing.Size(45, 32)
        Me.btnMini.TabIndex = 2
        Me.btnMini.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.Image = Nothing
        Me.btnClose.ImageNormal = Nothing
        Me.btnClose.ImageState = quameVik.Components.ImageState.Normal
        Me.btnClose.Location = New System.Drawing.Point(488, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(45, 32)
        Me.btnClose.TabIndex = 2
        Me.btnClose.TabStop = False
        '
        'btnMax
        '
        Me.btnMax.BackColor = System.Drawing.Color.Transparent
        Me.btnMax.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMax.Image = Nothing
        Me.btnMax.ImageNormal = Nothing
        Me.btnMax.ImageState = quameVik.Components.ImageState.Normal
        Me.btnMax.Location = New System.Drawing.Point(423, 0)
        Me.btnMax.Name = "btnMax"
        Me.btnMax.Size = New System.Drawing.Size(45, 32)
        Me.btnMax.TabIndex = 3
        Me.btnMax.TabStop = False
        '
        'btnIn
        '
        Me.btnIn.BackColor = System.Drawing.Color.Transparent
        Me.btnIn.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnIn.Image = Nothing
        Me.btnIn.ImageNormal = Nothing
        Me.btnIn.ImageState = quameVik.Components.ImageState.Normal
        Me.btnIn.Location = New System.Drawing.Point(296, 0)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Size = New System.Drawing.Size(45, 32)
        Me.btnIn.TabIndex = 3
        Me.btnIn.TabStop = False
        '
        'pnlRecordTime
        '
        Me.pnlRecordTime.BackColor = System.Drawing.Color.Transparent
        Me.pnlRecordTime.Controls.Add(Me.lblRecordTime)
        Me.pnlRecordTime.Controls.Add(Me.picRecordTime)
        Me.pnlRecordTime.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlRecordTime.Location = New System.Drawing.Point(0, 0)
        Me.pnlRecordTime.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlRecordTime.Name = "pnlRecordTime"
        Me.pnlRecordTime.Size = New System.Drawing.Size(57, 32)
        Me.pnlRecordTime.TabIndex = 5
        Me.pnlRecordTime.Visible = False
        '
        'lblRecordTime
        '
        Me.lblRecordTime.AutoSize = True
        Me.lblRecordTime.BackColor = System.Drawing.Color.Transparent
        Me.lblRecordTime.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblRecordTime.Location = New System.Drawing.Point(20, 0)
        Me.lblRecordTime.Name = "lblRecordTime"
        Me.lblRecordTime.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.lblRecordTime.Size = New System.Drawing.Size(37, 17)
        Me.lblRecordTime.TabIndex = 6
        Me.lblRecordTime.Text = "00:00"
        Me.lblRecordTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picRecordTime
        '
        Me.picRecordTime.Dock = System.Windows.Forms.DockStyle.Left
        Me.picRecordTime.Location = New System.Drawing.Point(0, 0)
        Me.picRecordTime.Name = "picRecordTime"
        Me.picRecordTime.Size = New System.Drawing.Size(20, 32)
        Me.picRecordTime.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picRecordTime.TabIndex = 5
        Me.picRecordTime.TabStop = False
        '
        'ucVNCTop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnIn)
        Me.Controls.Add(Me.btnMax)
        Me.Controls.Add(Me.btnMini)
        Me.Controls.Add(Me.lblTopText)
        Me.Controls.Add(Me.pnlRecordTime)
        Me.Name = "ucVNCTop"
        Me.Size = New System.Drawing.Size(533, 32)
        Me.pnlRecordTime.ResumeLayout(False)
        Me.pnlRecordTime.PerformLayout()
        CType(Me.picRecordTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTopText As System.Windows.Forms.Label
    Friend WithEvents btnMini As quameVik.Components.tbButton
    Friend WithEvents btnClose As quameVik.Components.tbButton
    Friend WithEvents btnMax As quameVik.Components.tbButton
    Friend WithEvents btnIn As quameVik.Components.tbButton
    Friend WithEvents pnlRecordTime As System.Windows.Forms.Panel
    Friend WithEvents lblRecordTime As System.Windows.Forms.Label
    Friend WithEvents picRecordTime As System.Windows.Forms.PictureBox

End Class
