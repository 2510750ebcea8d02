<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMSGroupControl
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
        Me.lstGroups = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lstGroups
        '
        Me.lstGroups.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstGroups.FormattingEnabled = True
        Me.lstGroups.IntegralHeight = False
        Me.lstGroups.ItemHeight = 24
        Me.lstGroups.Name = "lstGroups"
        '
        'SMSGroupControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lstGroups)
        Me.Name = "SMSGroupControl"
        Me.Size = New System.Drawing.Size(280, 500)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstGroups As System.Windows.Forms.ListBox
End Class
