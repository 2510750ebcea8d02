Imports quameVik.Android

Partial Public Class frmDeviceSelectButton
    Public Property Device As AirDevice
    Public ReadOnly Property Panel As Panel

    ''' <summary>
    ''' Shows the selector inside pnl, which the host enables and disables while it loads.
    ''' </summary>
    Public Sub InitControl(pnl As Panel)
        _Panel = pnl
        Me.TopLevel = False
        Me.FormBorderStyle = FormBorderStyle.None
        Me.Dock = DockStyle.Top
        pnl.Controls.Add(Me)
        Me.Show()
    End Sub
End Class
