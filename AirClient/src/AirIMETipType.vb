''' <summary>
''' Kinds of input-method tip: the tip itself, file, and connecting or installing state.
''' </summary>
Public Enum AirIMETipType
    AirIME
    File
    ConnectingAndInstallingAirIme
End Enum
