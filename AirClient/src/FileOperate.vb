''' <summary>
''' Choices on a file name clash: None 0, CopyAndReplace 1, CopyNew 3, Skip 4, Cancel 5.
''' </summary>
Public Enum FileOperate
    None = 0
    CopyAndReplace
    CopyNew = 3
    Skip
    Cancel
End Enum
