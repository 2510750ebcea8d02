Partial Public Class FrmMain

    ''' <summary>The home page is the menu's first page (FrmMain.PageMenu.vb): it fills the view area and follows the phone chosen in the list.</summary>
    Private Sub ShowHome()
        Me.rdoHome.Checked = True
    End Sub
End Class
