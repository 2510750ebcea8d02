<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCallInfo
    Inherits frmMsgBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    End Sub
    Friend WithEvents pnlContent As System.Windows.Forms.Panel
    Friend WithEvents lblTimeFrom As quameVik.Components.tbLabel
    Friend WithEvents lblTitle As quameVik.Components.tbLabel
    Friend WithEvents picIcon As quameVik.Components.tbPictureBox
    Friend WithEvents btnClose As quameVik.Components.tbButton
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents btnOk As quameVik.Components.tbButton
    Friend WithEvents lblRemark As quameVik.Components.tbLabel
End Class
