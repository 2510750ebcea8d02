''' <summary>
''' What a pushed call is when its pop-up opens: the phone rings, or the call was missed.
''' </summary>
Public Enum AirCallState
    Ringing
    Missed
End Enum
