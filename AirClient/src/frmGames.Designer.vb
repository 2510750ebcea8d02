<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmGames
    Inherits frmAirBase

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()

    End Sub
    Friend WithEvents pnlContainer As quameVik.Components.tbPanel
    Friend WithEvents lblInfo As LinkLabel
    Friend WithEvents picIcon As PictureBox
    Friend WithEvents btnRefresh As quameVik.Components.tbButton
    Friend WithEvents pnlDragDrop As TransparentPanel
    Friend WithEvents btnBack As quameVik.Components.tbButton
    Friend WithEvents pnlTop As quameVik.Components.tbPanel
    Friend WithEvents lblBack As quameVik.Components.tbLabel
End Class
