<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucImeMirrorSelect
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
        Me.btnAirIme = New System.Windows.Forms.Button()
        Me.btnAirMirror = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnAirIme
        '
        Me.btnAirIme.Location = New System.Drawing.Point(20, 20)
        Me.btnAirIme.Name = "btnAirIme"
        Me.btnAirIme.Size = New System.Drawing.Size(160, 40)
        Me.btnAirIme.Text = "Type on the phone"
        '
        'btnAirMirror
        '
        Me.btnAirMirror.Location = New System.Drawing.Point(200, 20)
        Me.btnAirMirror.Name = "btnAirMirror"
        Me.btnAirMirror.Size = New System.Drawing.Size(160, 40)
        Me.btnAirMirror.Text = "Mirror the screen"
        '
        'ucImeMirrorSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnAirMirror)
        Me.Controls.Add(Me.btnAirIme)
        Me.Name = "ucImeMirrorSelect"
        Me.Size = New System.Drawing.Size(380, 80)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnAirIme As System.Windows.Forms.Button
    Friend WithEvents btnAirMirror As System.Windows.Forms.Button
End Class
