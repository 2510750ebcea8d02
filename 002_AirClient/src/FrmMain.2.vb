Partial Public Class FrmMain

    Private mHome As frmAirMirrorHome

    ''' <summary>The home page fills the view area and follows the phone chosen in the list.</summary>
    Private Sub ShowHome()
        mHome = New frmAirMirrorHome(Me) With {.TopLevel = False, .FormBorderStyle = FormBorderStyle.None, .Dock = DockStyle.Fill}
        Me.pnlMainView.Controls.Add(mHome)
        mHome.Show()
        AddHandler OnDeviceChanged, Sub(s, e) mHome.SelecteDevice(e.Device)
        Me.rdoHome.Checked = True
    End Sub
End Class
