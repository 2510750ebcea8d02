Partial Class EasyFlowLayoutPanel

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'EasyFlowLayoutPanel
        '
        Me.AutoSize = True
        AddHandler Me.ControlAdded, AddressOf Me.tbFlowLayoutPanel_ControlAdded
        AddHandler Me.ControlRemoved, AddressOf EasyFlowLayoutPanel_ControlRemoved
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.ResumeLayout(False)

    End Sub

End Class
