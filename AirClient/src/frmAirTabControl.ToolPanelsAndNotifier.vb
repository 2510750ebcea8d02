Partial Public Class frmAirTabControl
    ''' <summary>Hides the window's tool pages (the choice, the input method, mirroring) so that a page put over them is seen alone.</summary>
    Public Sub CloseAllToolPanel()
        For Each ctl As Control In Me.pnlMain.Controls
            ctl.Hide()
        Next
    End Sub

    ''' <summary>Shows the text over the window for three seconds.</summary>
    Public Sub ShowFadeOutNotifier(strText As String)
        Dim lbl As New tbLabel With {.Text = strText, .AutoSize = True, .Parent = Me}
        lbl.BringToFront()
        Dim tmr As New Timer With {.Interval = 3000, .Enabled = True}
        AddHandler tmr.Tick, Sub()
                                 tmr.Dispose()
                                 lbl.Dispose()
                             End Sub
    End Sub
End Class
