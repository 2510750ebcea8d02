''' <summary>
''' Lets the user choose between the remote input method and screen mirroring.
''' </summary>
Public Class ucImeMirrorSelect

    Public Event SelectedChanged As EventHandler

    Public Property SelectedType As ImeMirrorSelectType

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnAirIme.Click, btnAirMirror.Click
        SelectedType = If(sender Is btnAirIme, ImeMirrorSelectType.AirIME, ImeMirrorSelectType.AirMirror)
        RaiseEvent SelectedChanged(Me, EventArgs.Empty)
    End Sub

End Class
