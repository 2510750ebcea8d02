''' <summary>
''' Which file view a form shows, such as file system, USB disk, shared files or media.
''' </summary>
Public Enum FileFormType
    FileSystem
    UDisk
    Document
    FileSharing
    Video
    EBook
    FileSharingApp
    Photo
End Enum
