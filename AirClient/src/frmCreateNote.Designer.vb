<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateNote
    Inherits quameVik.Components.tbBaseGuiForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.btnOk = New quameVik.Components.tbButton()
        Me.SuspendLayout()
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(12, 12)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(296, 120)
        Me.txtNote.TabIndex = 0
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(228, 142)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 28)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        '
        'frmCreateNote
        '
        Me.ClientSize = New System.Drawing.Size(320, 182)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.btnOk)
        Me.Name = "frmCreateNote"
        Me.Text = "Note"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As quameVik.Components.tbButton
End Class
