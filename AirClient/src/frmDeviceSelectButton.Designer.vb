<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeviceSelectButton
  Inherits quameVik.Components.tbBaseGuiForm

  'Form overrides dispose to clean up the component list.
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
    Me.btnShowDeviceSelectCMS = New quameVik.Components.tbButton()
    Me.btnShowAllDevice = New quameVik.Components.tbButton()
    Me.picLoading = New System.Windows.Forms.PictureBox()
    Me.btnRefresh = New quameVik.Components.tbButton()
    Me.btnRemove = New quameVik.Components.tbButton()
    CType(Me.picLoading, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ibtnShowDeviceSelectCMS
    '
    Me.btnShowDeviceSelectCMS.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.btnShowDeviceSelectCMS.Location = New System.Drawing.Point(0, 0)
    Me.btnShowDeviceSelectCMS.Name = "ibtnShowDeviceSelectCMS"
    Me.btnShowDeviceSelectCMS.NormalImage = Nothing
    Me.btnShowDeviceSelectCMS.Size = New System.Drawing.Size(89, 36)
    Me.btnShowDeviceSelectCMS.TabIndex = 0
    '
    'ibtnShowAllDevice
    '
    Me.btnShowAllDevice.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.btnShowAllDevice.Location = New System.Drawing.Point(0, 0)
    Me.btnShowAllDevice.Name = "ibtnShowAllDevice"
    Me.btnShowAllDevice.NormalImage = Nothing
    Me.btnShowAllDevice.Size = New System.Drawing.Size(36, 36)
    Me.btnShowAllDevice.TabIndex = 1
    '
    'picLoading
    '
    Me.picLoading.Image = Global.AirClient.My.Resources.Resources.loading
    Me.picLoading.Location = New System.Drawing.Point(40, 28)
    Me.picLoading.Name = "picLoading"
    Me.picLoading.Size = New System.Drawing.Size(16, 16)
    Me.picLoading.TabIndex = 2
    Me.picLoading.TabStop = False
    Me.picLoading.Visible = False
    '
    'btnRefresh
    '
    Me.btnRefresh.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.btnRefresh.Location = New System.Drawing.Point(0, 0)
    Me.btnRefresh.Name = "btnRefresh"
    Me.btnRefresh.Size = New System.Drawing.Size(36, 36)
    Me.btnRefresh.TabIndex = 3
    '
    'btnRemove
    '
    Me.btnRemove.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.btnRemove.Location = New System.Drawing.Point(0, 0)
    Me.btnRemove.Name = "btnRemove"
    Me.btnRemove.NormalImage = Nothing
    Me.btnRemove.Size = New System.Drawing.Size(36, 36)
    Me.btnRemove.TabIndex = 4
    '
    'frmDeviceSelectButton
    '
    Me.BackColor = System.Drawing.Color.Transparent
    Me.BorderRise = Nothing
    Me.BorderStyle = quameVik.Components.tbBorderStyle.None
    Me.CloseButtonImage = Nothing
    Me.Controls.Add(Me.btnRemove)
    Me.Controls.Add(Me.btnRefresh)
    Me.Controls.Add(Me.picLoading)
    Me.Controls.Add(Me.btnShowAllDevice)
    Me.Controls.Add(Me.btnShowDeviceSelectCMS)
    Me.Name = "frmDeviceSelectButton"
    CType(Me.picLoading, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents btnShowDeviceSelectCMS As quameVik.Components.tbButton
  Friend WithEvents btnShowAllDevice As quameVik.Components.tbButton
  Friend WithEvents picLoading As System.Windows.Forms.PictureBox
  Friend WithEvents btnRefresh As quameVik.Components.tbButton
  Friend WithEvents btnRemove As quameVik.Components.tbButton
End Class
