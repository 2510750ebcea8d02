<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhoneCall
    Inherits AirClient.frmAirBase

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlMain = New quameVik.Components.tbPanel()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.mDialPad = New AirClient.ucDialPad()
        Me.ucBatchCall = New AirClient.ucBatchCall()
        Me.ucHistory = New AirClient.ucDialHistory()
        Me.pnlPhoneNumber = New quameVik.Components.tbPanel()
        Me.ucCalling = New AirClient.ucCalling()
        Me.pnlDial = New quameVik.Components.tbPanel()
        Me.pnlMain.SuspendLayout()
        Me.tlpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlMain.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.pnlMain.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.pnlMain.BorderWidth = 1
        Me.pnlMain.Controls.Add(Me.tlpMain)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1024, 621)
        Me.pnlMain.TabIndex = 0
        '
        'tlpMain
        '
        Me.tlpMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.Controls.Add(Me.mDialPad, 0, 1)
        Me.tlpMain.Controls.Add(Me.ucBatchCall, 1, 1)
        Me.tlpMain.Controls.Add(Me.ucHistory, 1, 0)
        Me.tlpMain.Controls.Add(Me.pnlPhoneNumber, 0, 0)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 2
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Size = New System.Drawing.Size(1024, 621)
        Me.tlpMain.TabIndex = 0
        '
        'mDialPad
        '
        Me.mDialPad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mDialPad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mDialPad.Location = New System.Drawing.Point(0, 80)
        Me.mDialPad.Margin = New System.Windows.Forms.Padding(0)
        Me.mDialPad.Name = "mDialPad"
        Me.mDialPad.Padding = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.mDialPad.Size = New System.Drawing.Size(512, 541)
        Me.mDialPad.TabIndex = 1
        '
        'ucBatchCall
        '
        Me.ucBatchCall.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ucBatchCall.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ucBatchCall.Location = New System.Drawing.Point(512, 80)
        Me.ucBatchCall.Margin = New System.Windows.Forms.Padding(0)
        Me.ucBatchCall.Name = "ucBatchCall"
        Me.ucBatchCall.Size = New System.Drawing.Size(512, 541)
        Me.ucBatchCall.TabIndex = 2
        '
        'ucHistory
        '
        Me.ucHistory.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ucHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ucHistory.Location = New System.Drawing.Point(512, 0)
        Me.ucHistory.Margin = New System.Windows.Forms.Padding(0)
        Me.ucHistory.Name = "ucHistory"
        Me.ucHistory.Size = New System.Drawing.Size(512, 80)
        Me.ucHistory.TabIndex = 0
        '
        'pnlPhoneNumber
        '
        Me.pnlPhoneNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlPhoneNumber.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.pnlPhoneNumber.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.pnlPhoneNumber.BorderWidth = 1
        Me.pnlPhoneNumber.Controls.Add(Me.ucCalling)
        Me.pnlPhoneNumber.Controls.Add(Me.pnlDial)
        Me.pnlPhoneNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPhoneNumber.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlPhoneNumber.Location = New System.Drawing.Point(0, 0)
        Me.pnlPhoneNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlPhoneNumber.Name = "pnlPhoneNumber"
        Me.pnlPhoneNumber.Size = New System.Drawing.Size(512, 80)
        Me.pnlPhoneNumber.TabIndex = 0
        '
        'ucCalling
        '
        Me.ucCalling.BackColor = System.Drawing.Color.Transparent
        Me.ucCalling.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ucCalling.Location = New System.Drawing.Point(0, 0)
        Me.ucCalling.Margin = New System.Windows.Forms.Padding(0)
        Me.ucCalling.Name = "ucCalling"
        Me.ucCalling.Size = New System.Drawing.Size(512, 80)
        Me.ucCalling.TabIndex = 0
        '
        'pnlDial
        '
        Me.pnlDial.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlDial.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.pnlDial.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.pnlDial.BorderWidth = 1
        Me.pnlDial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDial.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlDial.Location = New System.Drawing.Point(0, 0)
        Me.pnlDial.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDial.Name = "pnlDial"
        Me.pnlDial.Size = New System.Drawing.Size(512, 80)
        Me.pnlDial.TabIndex = 1
        '
        'frmPhoneCall
        '
        Me.ClientSize = New System.Drawing.Size(1024, 621)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmPhoneCall"
        Me.pnlMain.ResumeLayout(False)
        Me.tlpMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As quameVik.Components.tbPanel
    Friend WithEvents tlpMain As TableLayoutPanel
    Friend WithEvents mDialPad As ucDialPad
    Friend WithEvents ucBatchCall As ucBatchCall
    Friend WithEvents ucHistory As ucDialHistory
    Friend WithEvents pnlPhoneNumber As quameVik.Components.tbPanel
    Friend WithEvents ucCalling As ucCalling
    Friend WithEvents pnlDial As quameVik.Components.tbPanel
End Class
