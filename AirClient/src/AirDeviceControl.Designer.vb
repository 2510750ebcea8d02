<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AirDeviceControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()

    End Sub

    Friend WithEvents pnlDevices As quameVik.Components.tbPanel
    Friend WithEvents btnModelName As quameVik.Components.tbButton
    Friend WithEvents btnRefresh As quameVik.Components.tbButton
    Friend WithEvents picLoading As PictureBox
    Friend WithEvents pnlDgv As quameVik.Components.tbPanel
    Friend WithEvents tmrDragAndDrop As Timer
    Friend WithEvents pnlPushTitle As quameVik.Components.tbPanel
    Friend WithEvents pnlModeTitle As quameVik.Components.tbPanel
    Friend WithEvents tlpTitle As TableLayoutPanel
    Friend WithEvents pnlDragAndDrop As quameVik.Components.tbPanel
    Friend WithEvents lblDragAndDrop As LinkLabel
End Class
