<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAirImeConnectedFailure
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
        Me.picLoadingFailure = New System.Windows.Forms.PictureBox()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.lblConnectedFailure = New System.Windows.Forms.Label()
        Me.btnRetry = New quameVik.Components.tbButton()
        CType(Me.picLoadingFailure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'picLoadingFailure
        '
        Me.picLoadingFailure.Location = New System.Drawing.Point(239, 138)
        Me.picLoadingFailure.Name = "picLoadingFailure"
        Me.picLoadingFailure.Size = New System.Drawing.Size(120, 120)
        Me.picLoadingFailure.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLoadingFailure.TabIndex = 2
        Me.picLoadingFailure.TabStop = False
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.lblConnectedFailure)
        Me.pnlMain.Controls.Add(Me.picLoadingFailure)
        Me.pnlMain.Controls.Add(Me.btnRetry)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(600, 400)
        Me.pnlMain.TabIndex = 2
        '
        'lblConnectedFailure
        '
        Me.lblConnectedFailure.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConnectedFailure.AutoSize = False
        Me.lblConnectedFailure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.lblConnectedFailure.Location = New System.Drawing.Point(115, 273)
        Me.lblConnectedFailure.Name = "lblConnectedFailure"
        Me.lblConnectedFailure.Size = New System.Drawing.Size(370, 50)
        Me.lblConnectedFailure.TabIndex = 1
        Me.lblConnectedFailure.Text = "The phone did not turn on the input method."
        Me.lblConnectedFailure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRetry
        '
        Me.btnRetry.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRetry.BackColor = System.Drawing.Color.Transparent
        Me.btnRetry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRetry.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!)
        Me.btnRetry.Image = Nothing
        Me.btnRetry.Location = New System.Drawing.Point(252, 333)
        Me.btnRetry.MaximumSize = New System.Drawing.Size(0, 40)
        Me.btnRetry.MinimumSize = New System.Drawing.Size(96, 40)
        Me.btnRetry.Name = "btnRetry"
        Me.btnRetry.Padding = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.btnRetry.PaintType = quameVik.Components.PaintStyle.BorderFill
        Me.btnRetry.Size = New System.Drawing.Size(96, 40)
        Me.btnRetry.TabIndex = 0
        Me.btnRetry.Text = "Retry"
        Me.btnRetry.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRetry.TextMargin = 16
        '
        'ucAirImeConnectedFailure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "ucAirImeConnectedFailure"
        Me.Size = New System.Drawing.Size(600, 400)
        CType(Me.picLoadingFailure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents picLoadingFailure As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblConnectedFailure As System.Windows.Forms.Label
    Friend WithEvents btnRetry As quameVik.Components.tbButton
End Class
