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
        Me.pnlModules = New System.Windows.Forms.FlowLayoutPanel()
        Me.rdoHome = New quameVik.Components.tbRadioButton()
        Me.rdoSMS = New quameVik.Components.tbRadioButton()
        Me.rdoContacts = New quameVik.Components.tbRadioButton()
        Me.rdoCallRecords = New quameVik.Components.tbRadioButton()
        Me.rdoFile = New quameVik.Components.tbRadioButton()
        Me.btnNotify = New quameVik.Components.tbButton()
        Me.btnSettings = New quameVik.Components.tbButton()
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
        'pnlModules
        '
        Me.pnlModules.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdoHome, Me.rdoSMS, Me.rdoContacts, Me.rdoCallRecords, Me.rdoFile, Me.btnNotify, Me.btnSettings})
        Me.pnlModules.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlModules.Name = "pnlModules"
        Me.pnlModules.Size = New System.Drawing.Size(922, 32)
        '
        'rdoHome
        '
        Me.rdoHome.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoHome.Name = "rdoHome"
        Me.rdoHome.Size = New System.Drawing.Size(110, 26)
        Me.rdoHome.Text = "Home"
        Me.rdoHome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rdoSMS
        '
        Me.rdoSMS.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoSMS.Name = "rdoSMS"
        Me.rdoSMS.Size = New System.Drawing.Size(110, 26)
        Me.rdoSMS.Text = "Messages"
        Me.rdoSMS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rdoContacts
        '
        Me.rdoContacts.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoContacts.Name = "rdoContacts"
        Me.rdoContacts.Size = New System.Drawing.Size(110, 26)
        Me.rdoContacts.Text = "Contacts"
        Me.rdoContacts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rdoCallRecords
        '
        Me.rdoCallRecords.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoCallRecords.Name = "rdoCallRecords"
        Me.rdoCallRecords.Size = New System.Drawing.Size(110, 26)
        Me.rdoCallRecords.Text = "Call records"
        Me.rdoCallRecords.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rdoFile
        '
        Me.rdoFile.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoFile.Name = "rdoFile"
        Me.rdoFile.Size = New System.Drawing.Size(110, 26)
        Me.rdoFile.Text = "Files"
        Me.rdoFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNotify
        '
        Me.btnNotify.Name = "btnNotify"
        Me.btnNotify.Size = New System.Drawing.Size(110, 26)
        Me.btnNotify.Text = "Notifications"
        '
        'btnSettings
        '
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(110, 26)
        Me.btnSettings.Text = "Settings"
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
        Me.Controls.Add(Me.pnlModules)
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
    Friend WithEvents pnlModules As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents rdoHome As quameVik.Components.tbRadioButton
    Friend WithEvents rdoSMS As quameVik.Components.tbRadioButton
    Friend WithEvents rdoContacts As quameVik.Components.tbRadioButton
    Friend WithEvents rdoCallRecords As quameVik.Components.tbRadioButton
    Friend WithEvents rdoFile As quameVik.Components.tbRadioButton
    Friend WithEvents btnNotify As quameVik.Components.tbButton
    Friend WithEvents btnSettings As quameVik.Components.tbButton
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colModel As System.Windows.Forms.ColumnHeader
    Friend WithEvents colOSVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents splDevices As System.Windows.Forms.Splitter
    Friend WithEvents pnlMainView As AirClient.AirViewArea
End Class
