<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucGuidanceBindingDevice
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.picGuidance = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblGuidance = New System.Windows.Forms.Label()
        Me.tmrMarquee = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picGuidance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 3
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.picGuidance, 0, 0)
        Me.tlpMain.Controls.Add(Me.lblTitle, 1, 0)
        Me.tlpMain.Controls.Add(Me.lblGuidance, 2, 0)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 1
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'picGuidance
        '
        Me.picGuidance.Name = "picGuidance"
        Me.picGuidance.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGuidance.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.5!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGuidance
        '
        Me.lblGuidance.AutoEllipsis = True
        Me.lblGuidance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGuidance.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!)
        Me.lblGuidance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblGuidance.Name = "lblGuidance"
        Me.lblGuidance.Text = "Install the app on your phone and sign in with this account to bind it."
        Me.lblGuidance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrMarquee
        '
        Me.tmrMarquee.Interval = 200
        '
        'ucGuidanceBindingDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "ucGuidanceBindingDevice"
        Me.Size = New System.Drawing.Size(600, 45)
        CType(Me.picGuidance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents picGuidance As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblGuidance As System.Windows.Forms.Label
    Friend WithEvents tmrMarquee As System.Windows.Forms.Timer
End Class
