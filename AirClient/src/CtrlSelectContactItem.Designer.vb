Partial Class CtrlSelectContactItem

    ''' <summary> 
    ''' 设计器支持所需的方法 - 不要修改
    ''' 使用代码编辑器修改此方法的内容。
    ''' </summary>
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'CtrlSelectContactItem
        '
        Me.Size = New System.Drawing.Size(192, 23)
        Me.ResumeLayout(False)

    End Sub

End Class
