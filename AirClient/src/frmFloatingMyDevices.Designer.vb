<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFloatingMyDevices
    Inherits AirClient.frmAirBase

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
        Me.tlpFloatMenu = New System.Windows.Forms.TabControl()
        Me.tlpFloatMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpFloatMenu.Name = "tlpFloatMenu"
        Me.Controls.Add(Me.tlpFloatMenu)
    End Sub
    Friend WithEvents tlpFloatMenu As System.Windows.Forms.TabControl
End Class
