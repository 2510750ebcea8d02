<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits quameVik.Components.tbBaseGuiForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
         
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
         
    End Sub
    Friend WithEvents btnMini As quameVik.Components.tbButton
    Friend WithEvents btnClose As quameVik.Components.tbButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnOfficialWebsite As quameVik.Components.tbButton
    Friend WithEvents btnPrivacyPolicy As quameVik.Components.tbButton
    Friend WithEvents lblReserved As System.Windows.Forms.Label
    Friend WithEvents lblContext As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHelp As quameVik.Components.tbButton
    Friend WithEvents btnUpdate As quameVik.Components.tbButton
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblAbout As System.Windows.Forms.Label
End Class
