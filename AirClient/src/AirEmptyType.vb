''' <summary>
''' What an empty list shows: the wait while it loads, or that it has nothing.
''' </summary>
Public Enum AirEmptyType
    Empty
    Loading
End Enum
