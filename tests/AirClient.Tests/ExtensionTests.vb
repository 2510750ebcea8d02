Imports System.Windows.Forms
Imports AirClient.Extend

Public Class ExtensionTests
    ''' <summary>The mirror toolbar starts its row of buttons where AlignCenter says.</summary>
    <Fact>
    Public Sub AlignCenterCentresTheVisibleRow()
        Using pnl As New Panel()
            For Each w As Integer In {30, 30, 40, 50}
                ' Heights are half the widths by integer division, giving 15, 15, 20 and 25.
                pnl.Controls.Add(New Control() With {.Width = w, .Height = w \ 2})
            Next
            pnl.Controls(3).Visible = False
            ' With the 50-wide control hidden, 30+30+40 = 100 of the 200 count; 50 is half the
            ' rest, and tops 13 and 11 are (42−15)\2 and (42−20)\2.
            Assert.Equal(50, pnl.AlignCenter(0, 0, 200, 42))
            Assert.Equal(13, pnl.Controls(0).Top)
            Assert.Equal(11, pnl.Controls(2).Top)
        End Using
    End Sub
End Class
