<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAvatorEdit
    Inherits AirClient.frmPngBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlContainer = New quameVik.Components.tbPanel
        Me.btnmini = New quameVik.Components.tbButton
        Me.btnclose = New quameVik.Components.tbButton
        Me.WebBrowserCenter = New quameVik.Components.tbWebBrowserEx
        '
        'pnlContainer
        '
        Me.pnlContainer.Name = "pnlContainer"
        '
        'btnmini
        '
        Me.btnmini.Name = "btnmini"
        '
        'btnclose
        '
        Me.btnclose.Name = "btnclose"
        '
        'WebBrowserCenter
        '
        Me.WebBrowserCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowserCenter.Name = "WebBrowserCenter"
        Me.Controls.Add(Me.WebBrowserCenter)

    End Sub
    Friend WithEvents pnlContainer As quameVik.Components.tbPanel
    Friend WithEvents btnmini As quameVik.Components.tbButton
    Friend WithEvents btnclose As quameVik.Components.tbButton
End Class
