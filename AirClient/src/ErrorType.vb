''' <summary>
''' Why a background task failed (TaskCompleteArgs.errType); None while no error is set.
''' </summary>
Public Enum ErrorType
    None
End Enum
