<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMoreAction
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn2Action2 = New System.Windows.Forms.Button()
        Me.btn2Action3 = New System.Windows.Forms.Button()
        Me.btn2Action4 = New System.Windows.Forms.Button()
        Me.btn2Action5 = New System.Windows.Forms.Button()
        Me.btnMore = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn2Action5)
        Me.GroupBox1.Controls.Add(Me.btn2Action4)
        Me.GroupBox1.Controls.Add(Me.btn2Action3)
        Me.GroupBox1.Controls.Add(Me.btn2Action2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Visible = False
        '
        'btn2Action2
        '
        Me.btn2Action2.Dock = System.Windows.Forms.DockStyle.Top
        Me.btn2Action2.Name = "btn2Action2"
        Me.btn2Action2.Size = New System.Drawing.Size(160, 30)
        '
        'btn2Action3
        '
        Me.btn2Action3.Dock = System.Windows.Forms.DockStyle.Top
        Me.btn2Action3.Name = "btn2Action3"
        Me.btn2Action3.Size = New System.Drawing.Size(160, 30)
        '
        'btn2Action4
        '
        Me.btn2Action4.Dock = System.Windows.Forms.DockStyle.Top
        Me.btn2Action4.Name = "btn2Action4"
        Me.btn2Action4.Size = New System.Drawing.Size(160, 30)
        '
        'btn2Action5
        '
        Me.btn2Action5.Dock = System.Windows.Forms.DockStyle.Top
        Me.btn2Action5.Name = "btn2Action5"
        Me.btn2Action5.Size = New System.Drawing.Size(160, 30)
        '
        'btnMore
        '
        Me.btnMore.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnMore.Name = "btnMore"
        Me.btnMore.Size = New System.Drawing.Size(160, 30)
        Me.btnMore.Text = "More"
        '
        'frmMoreAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(160, 170)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnMore)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMoreAction"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn2Action2 As System.Windows.Forms.Button
    Friend WithEvents btn2Action3 As System.Windows.Forms.Button
    Friend WithEvents btn2Action4 As System.Windows.Forms.Button
    Friend WithEvents btn2Action5 As System.Windows.Forms.Button
    Friend WithEvents btnMore As System.Windows.Forms.Button
End Class
