<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AirPackage
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.butSend = New quameVik.Components.tbButton()
        Me.mContextMenuPush = New quameVik.Components.tbContextMenuStrip(Me.components)
        Me.tbTipItemNull = New quameVik.Components.tbLabel()
        Me.SuspendLayout()
        '
        'butSend
        '
        Me.butSend.Location = New System.Drawing.Point(12, 12)
        Me.butSend.Name = "butSend"
        Me.butSend.Size = New System.Drawing.Size(100, 30)
        Me.butSend.TabIndex = 0
        Me.butSend.Text = "Install"
        AddHandler Me.butSend.Click, AddressOf Me.butSend_Click
        '
        'mContextMenuPush
        '
        Me.mContextMenuPush.Name = "mContextMenuPush"
        '
        'tbTipItemNull
        '
        Me.tbTipItemNull.AutoSize = True
        Me.tbTipItemNull.Location = New System.Drawing.Point(0, 120)
        Me.tbTipItemNull.Name = "tbTipItemNull"
        Me.tbTipItemNull.TabIndex = 1
        AddHandler Me.tbTipItemNull.Paint, AddressOf Me.tbEmptyTips_Paint
        '
        'AirPackage
        '
        Me.Controls.Add(Me.tbTipItemNull)
        Me.Controls.Add(Me.butSend)
        Me.Name = "AirPackage"
        Me.Size = New System.Drawing.Size(600, 400)
        AddHandler Me.Load, AddressOf Me.AirPackage_Load
        AddHandler Me.SizeChanged, AddressOf Me.AirPackage_SizeChanged
        AddHandler Me.ClientSizeChanged, AddressOf Me.AirPackage_ClientSizeChanged
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butSend As quameVik.Components.tbButton
    Friend WithEvents mContextMenuPush As quameVik.Components.tbContextMenuStrip
    Friend WithEvents tbTipItemNull As quameVik.Components.tbLabel
End Class
