''' <summary>
''' Music operation in progress: none, import, export, edit, delete or set ringtone.
''' </summary>
Public Enum OperationStatus
    None
    ImportMusic
    ExportMusic
    EditMusic
    DeleteMusic
    SetRingtone
End Enum
