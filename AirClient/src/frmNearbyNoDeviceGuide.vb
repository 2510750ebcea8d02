''' <summary>
''' How to make a nearby phone show up, opened from the nearby list's search link.
''' </summary>
Public Class frmNearbyNoDeviceGuide
End Class
