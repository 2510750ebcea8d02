''' <summary>
''' The main window's short notices: each shows at the top of the window for its TimeOut seconds.
''' </summary>
Public Class MessageManager

    Private ReadOnly mOwner As Control
    Private ReadOnly mTip As New ToolTip()

    Public Sub New(owner As Control)
        mOwner = owner
    End Sub

    Public Sub Add(msg As AirMsgInfo)
        mTip.Show(msg.Text, mOwner, mOwner.Width \ 3, 0, msg.TimeOut * 1000)
    End Sub

End Class
