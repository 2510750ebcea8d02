<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAirCloud
    Inherits AirClient.frmAirBase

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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    End Sub
    Friend WithEvents pnlMain As quameVik.Components.tbPanel
    Friend WithEvents picGuide As quameVik.Components.tbPictureBox
    Friend WithEvents lnkProgress As System.Windows.Forms.LinkLabel
    Friend WithEvents btnOpenFolder As quameVik.Components.tbButton
    Friend WithEvents btnStartBackup As quameVik.Components.tbButton
    Friend WithEvents lblTitle As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHint As quameVik.Components.tbButton
    Friend WithEvents picConnecting As quameVik.Components.tbPictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkVideoGuide As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHintWithLink As quameVik.Components.tbButtonWithLink
End Class
