''' <summary>
''' The answer to the replace prompt of a copy (FileUtility.AskIfReplaceFile).
''' </summary>
Public Enum AskResult
    Replace
    Skip
    Cancel
End Enum
