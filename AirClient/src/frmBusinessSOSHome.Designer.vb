<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBusinessSOSHome
    Inherits quameVik.Components.tbBaseGuiForm

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlBg = New quameVik.Components.tbPanel()
        Me.pnlBorder = New quameVik.Components.tbPanel()
        Me.pnlMain = New quameVik.Components.tbPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnIn = New quameVik.Components.tbButton()
        Me.pnlIsOut = New System.Windows.Forms.Panel()
        Me.lblIme = New System.Windows.Forms.Label()
        Me.tlpMain = New quameVik.Components.tbTableLayoutPanel()
        Me.pnlFile = New quameVik.Components.tbPanel()
        Me.picIsOut = New System.Windows.Forms.PictureBox()
        Me.pnlBg.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlIsOut.SuspendLayout()
        Me.tlpMain.SuspendLayout()
        CType(Me.picIsOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBg
        '
        Me.pnlBg.BackColor = System.Drawing.Color.White
        Me.pnlBg.Controls.Add(Me.pnlBorder)
        Me.pnlBg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBg.Location = New System.Drawing.Point(0, 0)
        Me.pnlBg.Name = "pnlBg"
        Me.pnlBg.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.pnlBg.Size = New System.Drawing.Size(1680, 1538)
        Me.pnlBg.TabIndex = 1
        '
        'pnlBorder
        '
        Me.pnlBorder.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.pnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBorder.Location = New System.Drawing.Point(5, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(1670, 1533)
        Me.pnlBorder.TabIndex = 2
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.Controls.Add(Me.Panel1)
        Me.pnlMain.Controls.Add(Me.btnIn)
        Me.pnlMain.Controls.Add(Me.pnlIsOut)
        Me.pnlMain.Controls.Add(Me.lblIme)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.pnlMain.Size = New System.Drawing.Size(1680, 1538)
        Me.pnlMain.TabIndex = 20
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1670, 1528)
        Me.Panel1.TabIndex = 22
        '
        'btnIn
        '
        Me.btnIn.BackColor = System.Drawing.Color.Transparent
        Me.btnIn.BackgroundImage = Global.AirClient.My.Resources.Resources.View_Full_Mutli_Device_Nor
        Me.btnIn.Location = New System.Drawing.Point(1632, 5)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Size = New System.Drawing.Size(43, 43)
        Me.btnIn.TabIndex = 21
        Me.btnIn.Visible = False
        '
        'pnlIsOut
        '
        Me.pnlIsOut.Controls.Add(Me.tlpMain)
        Me.pnlIsOut.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlIsOut.Location = New System.Drawing.Point(5, 1529)
        Me.pnlIsOut.Name = "pnlIsOut"
        Me.pnlIsOut.Size = New System.Drawing.Size(1670, 4)
        Me.pnlIsOut.TabIndex = 19
        '
        'lblIme
        '
        Me.lblIme.BackColor = System.Drawing.Color.Transparent
        Me.lblIme.Location = New System.Drawing.Point(598, 721)
        Me.lblIme.Name = "lblIme"
        Me.lblIme.Size = New System.Drawing.Size(100, 20)
        Me.lblIme.TabIndex = 13
        Me.lblIme.Text = "Label1"
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.pnlFile, 0, 0)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 1
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Size = New System.Drawing.Size(1670, 4)
        Me.tlpMain.TabIndex = 0
        '
        'pnlFile
        '
        Me.pnlFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFile.Location = New System.Drawing.Point(0, 0)
        Me.pnlFile.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlFile.Name = "pnlFile"
        Me.pnlFile.Size = New System.Drawing.Size(1670, 4)
        Me.pnlFile.TabIndex = 19
        '
        'picIsOut
        '
        Me.picIsOut.Image = Global.AirClient.My.Resources.Resources.Logo
        Me.picIsOut.InitialImage = Nothing
        Me.picIsOut.Location = New System.Drawing.Point(42, 32)
        Me.picIsOut.Margin = New System.Windows.Forms.Padding(0)
        Me.picIsOut.Name = "picIsOut"
        Me.picIsOut.Size = New System.Drawing.Size(257, 65)
        Me.picIsOut.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIsOut.TabIndex = 11
        Me.picIsOut.TabStop = False
        '
        'frmBusinessSOSHome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1680, 1538)
        Me.Controls.Add(Me.pnlBg)
        Me.Name = "frmBusinessSOSHome"
        Me.pnlBg.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlIsOut.ResumeLayout(False)
        Me.tlpMain.ResumeLayout(False)
        CType(Me.picIsOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBorder As quameVik.Components.tbPanel
    Friend WithEvents pnlMain As quameVik.Components.tbPanel
    Friend WithEvents picIsOut As System.Windows.Forms.PictureBox
    Friend WithEvents btnIn As quameVik.Components.tbButton
    Friend WithEvents pnlIsOut As System.Windows.Forms.Panel
    Friend WithEvents lblIme As System.Windows.Forms.Label
    Friend WithEvents tlpMain As quameVik.Components.tbTableLayoutPanel
    Friend WithEvents pnlFile As quameVik.Components.tbPanel
    Friend WithEvents pnlBg As quameVik.Components.tbPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
