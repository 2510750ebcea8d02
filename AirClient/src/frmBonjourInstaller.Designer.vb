<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBonjourInstaller
    Inherits System.Windows.Forms.Form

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
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.pgbInstall = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(20, 20)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(360, 30)
        Me.lblInfo.Text = "Installing Bonjour, which finds the phones nearby..."
        '
        'pgbInstall
        '
        Me.pgbInstall.Location = New System.Drawing.Point(20, 60)
        Me.pgbInstall.Name = "pgbInstall"
        Me.pgbInstall.Size = New System.Drawing.Size(360, 16)
        Me.pgbInstall.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'frmBonjourInstaller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 100)
        Me.Controls.Add(Me.pgbInstall)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBonjourInstaller"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bonjour"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents pgbInstall As System.Windows.Forms.ProgressBar
End Class
