<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmVNC
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrScreen = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tmrScreen
        '
        Me.tmrScreen.Interval = 500
        '
        'frmVNC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 640)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmVNC"
        Me.ShowInTaskbar = False
        Me.Text = "frmVNC"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tmrScreen As System.Windows.Forms.Timer
End Class
