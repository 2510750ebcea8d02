''' <summary>
''' In-place edit mode for a list: none, new folder or rename.
''' </summary>
Friend Enum OperateState
    None
    NewFolder
    Rename
End Enum
