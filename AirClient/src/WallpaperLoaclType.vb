''' <summary>
''' Device families whose wallpapers are stored locally: iPhone, iPad and Android.
''' </summary>
Public Enum WallpaperLoaclType
    iPhone
    iPad
    Android
End Enum
