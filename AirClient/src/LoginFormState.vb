''' <summary>
''' Login window states: signing in, no bound device, adding a device or updating one.
''' </summary>
Public Enum LoginFormState
    Login
    NoBindingDevice
    AddDevice
    UpdateDevice
End Enum
