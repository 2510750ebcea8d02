<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucAirImeUSBGuide
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()

    End Sub

    Friend WithEvents picAutoSwitch As quameVik.Components.tbPictureBox
    Friend WithEvents lblTitle As LinkLabel
    Friend WithEvents lblSubTitle As LinkLabel
    Friend WithEvents btnHint As quameVik.Components.tbButton
    Friend WithEvents picConnecting As quameVik.Components.tbPictureBox
    Friend WithEvents btnSkip As quameVik.Components.tbButton
    Friend WithEvents btnStartUSB As quameVik.Components.tbButton

End Class
