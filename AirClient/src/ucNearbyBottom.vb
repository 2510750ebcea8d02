''' <summary>
''' Bottom strip of a nearby-devices view: clicking the scan picture raises OnClickSearching for the
''' host to handle, and the guide link opens a modal guide window.
''' </summary>
Public Class ucNearbyBottom

    Public Event OnClickSearching()

    Dim mSettingIme As frmNearbyNoDeviceGuide

    Dim m_TextToolTip As ToolTip
    Private Sub picScan_Click(sender As Object, e As EventArgs) Handles picScan.Click
        RaiseEvent OnClickSearching()
    End Sub

    Private Sub lblSearchGuide_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSearchGuide.LinkClicked
        mSettingIme = New frmNearbyNoDeviceGuide()
        mSettingIme.ShowDialog()
        ' ShowDialog returns only once the window closes, so it can be disposed here.
        mSettingIme.Dispose()
    End Sub

    Private Sub lblSearchGuide_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub picScan_MouseEnter(sender As Object, e As EventArgs)
    End Sub
End Class
