''' <summary>
''' Re-raises the retry button's click as this control's own Retry event.
''' </summary>
Public Class ucAirImeConnectedFailure
    Public Event Retry As EventHandler

    Private Sub btnRetry_Click(sender As Object, e As EventArgs) Handles btnRetry.Click
        RaiseEvent Retry(Me, e)
    End Sub
End Class
