''' <summary>
''' The pages' shared feedback: the effect played when a click comes too soon after the last action.
''' </summary>
Public Class AirUIUtility
    Public Shared ReadOnly Instance As New AirUIUtility

    Public Sub SetClickEffect()
        Media.SystemSounds.Beep.Play()
    End Sub
End Class
