''' <summary>
''' Kinds of action target, from a website or app to media, books, courses and wallpapers; None is
''' 0.
''' </summary>
Public Enum ActionFuncType
    None
    Site
    App
    Music
    Ringtone
    Video
    Photo
    EBook
    Course
    OpenWithCurrentApp
    Application
    WallpaperPicture
End Enum
