''' <summary>What the mirroring controls share: the phone being mirrored last.</summary>
Public Class DATA
    Public Shared Property Device As AirDevice
End Class
