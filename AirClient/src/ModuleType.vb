''' <summary>
''' Feature modules; File and Notify are marked as not supported.
''' </summary>
Public Enum ModuleType
    None
    [File] 'Nonsupport
    Notify 'Nonsupport
    SMS
    Calllog
    Contact
    FileManagement
    VNC
    SendByEmail
    VDS
    Camera
    PhoneCall
    [Call]
End Enum
