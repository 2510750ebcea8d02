''' <summary>
''' Hint button background styles, with Primary as 0 and the default.
''' </summary>
Public Enum AirMirrorHintButtonBg
    Primary
    Secondnary
End Enum
