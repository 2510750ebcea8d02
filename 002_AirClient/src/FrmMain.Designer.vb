<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits quameVik.Components.tbBaseGuiForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvDevices = New System.Windows.Forms.ListView()
        Me.colName = New System.Windows.Forms.ColumnHeader()
        Me.colModel = New System.Windows.Forms.ColumnHeader()
        Me.colOSVersion = New System.Windows.Forms.ColumnHeader()
        Me.splDevices = New System.Windows.Forms.Splitter()
        Me.pnlMainView = New AirClient.AirViewArea()
        Me.SuspendLayout()
        '
        'lvDevices
        '
        Me.lvDevices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvDevices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colModel, Me.colOSVersion})
        Me.lvDevices.Dock = System.Windows.Forms.DockStyle.Left
        Me.lvDevices.FullRowSelect = True
        Me.lvDevices.HideSelection = False
        Me.lvDevices.MultiSelect = False
        Me.lvDevices.Name = "lvDevices"
        Me.lvDevices.Size = New System.Drawing.Size(300, 729)
        Me.lvDevices.TabIndex = 0
        Me.lvDevices.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Phone"
        Me.colName.Width = 110
        '
        'colModel
        '
        Me.colModel.Text = "Model"
        Me.colModel.Width = 110
        '
        'colOSVersion
        '
        Me.colOSVersion.Text = "Android"
        Me.colOSVersion.Width = 70
        '
        'splDevices
        '
        Me.splDevices.Name = "splDevices"
        Me.splDevices.Size = New System.Drawing.Size(3, 729)
        '
        'pnlMainView
        '
        Me.pnlMainView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMainView.Name = "pnlMainView"
        Me.pnlMainView.TabIndex = 1
        '
        'FrmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = quameVik.Components.tbBorderStyle.FixedSingle
        Me.ClientSize = New System.Drawing.Size(1225, 760)
        Me.Controls.Add(Me.pnlMainView)
        Me.Controls.Add(Me.splDevices)
        Me.Controls.Add(Me.lvDevices)
        Me.Name = "FrmMain"
        Me.Padding = New System.Windows.Forms.Padding(1, 30, 1, 1)
        Me.SizableMargin = New System.Windows.Forms.Padding(4)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AirClient"
        Me.TitleHeight = 30.0!
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvDevices As System.Windows.Forms.ListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colModel As System.Windows.Forms.ColumnHeader
    Friend WithEvents colOSVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents splDevices As System.Windows.Forms.Splitter
    Friend WithEvents pnlMainView As AirClient.AirViewArea
End Class
