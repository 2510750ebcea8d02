''' <summary>
''' Sort choices: ascending, descending, or File as a third mode.
''' </summary>
Public Enum SortType
    ASC
    DESC
    File
End Enum
