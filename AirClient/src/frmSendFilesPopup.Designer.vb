<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendFilesPopup
    Inherits System.Windows.Forms.Form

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvwTasks = New System.Windows.Forms.ListView()
        Me.colFile = New System.Windows.Forms.ColumnHeader()
        Me.colDevice = New System.Windows.Forms.ColumnHeader()
        Me.colState = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'lvwTasks
        '
        Me.lvwTasks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFile, Me.colDevice, Me.colState})
        Me.lvwTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwTasks.FullRowSelect = True
        Me.lvwTasks.Name = "lvwTasks"
        Me.lvwTasks.View = System.Windows.Forms.View.Details
        '
        'colFile
        '
        Me.colFile.Text = "File"
        Me.colFile.Width = 220
        '
        'colDevice
        '
        Me.colDevice.Text = "Phone"
        Me.colDevice.Width = 130
        '
        'colState
        '
        Me.colState.Text = "State"
        Me.colState.Width = 90
        '
        'frmSendFilesPopup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 240)
        Me.Controls.Add(Me.lvwTasks)
        Me.Name = "frmSendFilesPopup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Send files"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lvwTasks As System.Windows.Forms.ListView
    Friend WithEvents colFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDevice As System.Windows.Forms.ColumnHeader
    Friend WithEvents colState As System.Windows.Forms.ColumnHeader
End Class
