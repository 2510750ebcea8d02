''' <summary>
''' Load state of a contact list: loading, loaded, empty or failed.
''' </summary>
Public Enum ContactState
    Loading
    Success
    Empty
    Failed
End Enum
