''' <summary>
''' Shown while a voice message is being recorded: how long the recording runs, counted from the
''' moment it is shown.
''' </summary>
Public Class ucRecordingVoice

    Private mStart As DateTime

    Private Sub ucRecordingVoice_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        mStart = DateTime.Now
        lblTime.Text = "Recording 0:00"
        tmrTime.Enabled = Me.Visible
    End Sub

    Private Sub tmrTime_Tick(sender As Object, e As EventArgs) Handles tmrTime.Tick
        lblTime.Text = "Recording " & (DateTime.Now - mStart).ToString("m\:ss")
    End Sub

End Class
