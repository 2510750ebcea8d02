''' <summary>
''' Whether a driver progress bar shows real progress or simulated progress.
''' </summary>
Public Enum frmDriverProgressView
    Real
    Fake
End Enum
