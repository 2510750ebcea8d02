<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActionMenu
    Inherits AirClient.frmPngBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'WARNING: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    End Sub
    Friend WithEvents btnRotate As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnVideo As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnDefinition As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnScreenshot As AirClient.tbMiddleCenterIconButton
    Friend WithEvents cmsSaveAS As quameVik.Components.tbContextMenuStrip
    Friend WithEvents smiSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiOpenFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiSaveToClip As System.Windows.Forms.ToolStripMenuItem
End Class
