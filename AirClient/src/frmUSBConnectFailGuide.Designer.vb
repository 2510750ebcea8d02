<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUSBConnectFailGuide
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pbHint As System.Windows.Forms.PictureBox
    Friend WithEvents lblConnectFailureHint1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblConnectFailureHint2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblConnectFailureHint3 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblConnectFailureHint4 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblConnectFailureHint5 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnRetryConnect As quameVik.Components.tbButton
End Class
