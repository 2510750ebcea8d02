<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportPhoneNumbers
    Inherits AirClient.frmPngBase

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
        Me.pnlMain = New quameVik.Components.tbPanel()
        Me.pnlCode = New quameVik.Components.tbPanel()
        Me.txtCode = New ScintillaNET.Scintilla()
        Me.btnOK = New quameVik.Components.tbButton()
        Me.btnCancel = New quameVik.Components.tbButton()
        Me.btnclose = New quameVik.Components.tbButton()
        Me.lblErr = New quameVik.Components.tbLabel()
        Me.pnlMain.SuspendLayout()
        Me.pnlCode.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.pnlCode)
        Me.pnlMain.Controls.Add(Me.btnOK)
        Me.pnlMain.Controls.Add(Me.btnCancel)
        Me.pnlMain.Controls.Add(Me.btnclose)
        Me.pnlMain.Controls.Add(Me.lblErr)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.TabIndex = 0
        '
        'pnlCode
        '
        Me.pnlCode.Controls.Add(Me.txtCode)
        Me.pnlCode.Location = New System.Drawing.Point(20, 40)
        Me.pnlCode.Name = "pnlCode"
        Me.pnlCode.Size = New System.Drawing.Size(360, 220)
        Me.pnlCode.TabIndex = 0
        '
        'txtCode
        '
        Me.txtCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCode.Name = "txtCode"
        Me.txtCode.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(180, 290)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 32)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(285, 290)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(95, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(370, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(24, 24)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Visible = False
        '
        'lblErr
        '
        Me.lblErr.ForeColor = System.Drawing.Color.Red
        Me.lblErr.Location = New System.Drawing.Point(20, 265)
        Me.lblErr.Name = "lblErr"
        Me.lblErr.Size = New System.Drawing.Size(360, 20)
        Me.lblErr.TabIndex = 4
        '
        'frmImportPhoneNumbers
        '
        Me.ClientSize = New System.Drawing.Size(400, 340)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmImportPhoneNumbers"
        Me.pnlCode.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents txtCode As ScintillaNET.Scintilla
    Friend WithEvents pnlMain As quameVik.Components.tbPanel
    Friend WithEvents btnCancel As quameVik.Components.tbButton
    Friend WithEvents btnOK As quameVik.Components.tbButton
    Friend WithEvents pnlCode As quameVik.Components.tbPanel
    Friend WithEvents btnclose As quameVik.Components.tbButton
    Friend WithEvents lblErr As quameVik.Components.tbLabel
End Class
