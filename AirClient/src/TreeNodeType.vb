''' <summary>
''' Node kinds in the device tree, numbered 0 to 24 in declared order. Device is 0 and the default,
''' and the kinds cover media, apps, file areas, photos and the transfer list.
''' </summary>
Public Enum TreeNodeType
    Device
    FileSearch
    MyFavorite
    iPod
    UDisk
    Ringtones
    iBooks
    VoiceMemo
    Cydia
    PxlInstall
    Installous
    SystemApp
    UserApp
    Media
    Root
    Other
    FileSharing
    Document
    Video
    Common
    FileSystem
    FileSharingApp
    PhotoLibrary
    LocalPhoto
    TransferList
End Enum
