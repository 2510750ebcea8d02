<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSOSWebPage
    Inherits quameVik.Components.tbBaseGuiForm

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
    Friend WithEvents pnlContainer As quameVik.Components.tbPanel
    Friend WithEvents lblInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTools As quameVik.Components.tbPanel
    Friend WithEvents btnRefresh As quameVik.Components.tbButton
    Friend WithEvents btnForward As quameVik.Components.tbButton
    Friend WithEvents btnBack As quameVik.Components.tbButton
    Friend WithEvents picOperation As System.Windows.Forms.PictureBox
    Private WithEvents wbFeedback As quameVik_CefSharp.WinForms.BrowserTabUserControl
End Class
