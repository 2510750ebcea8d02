' Rebuilds the application's shortcut icons with a number drawn on them, and only when
' ClientHelper.IsMyDroidApp is true. ModifyShutcut picks an icon file by UI culture and returns
' early if that file is missing. It then calls CreateIcon for the common Programs shortcut and the
' desktop shortcut. CreateIcon renders 16x16 and 32x32 images through CreatePng, passes them with
' the shortcut path to the image-list overload of CreateIcon, and then disposes them.
Imports quameVik.Components

Partial Public Class DesktopLink
    ''' <summary>
    ''' intNumber defaults to -1 and is passed unchanged to every CreatePng call.
    ''' </summary>
    Public Shared Sub ModifyShutcut(Optional intNumber As Integer = -1)
        If Not ClientHelper.IsMyDroidApp Then Return

        ' This default is always replaced below, where zh-tw, zh-cn and any other culture each map
        ' to their own icon file.
        Dim strFile As String = MyFolder.Res + "\image\AirDroid.ico"

        Select Case System.Threading.Thread.CurrentThread.CurrentUICulture.Name.ToLower()
            Case "zh-tw"
                strFile = MyFolder.Res + "\image\AirDroid_TW.ico"

            Case "zh-cn"
                strFile = MyFolder.Res + "\image\AirDroid.ico"

            Case Else
                strFile = MyFolder.Res + "\image\AirDroid_EN.ico"

        End Select

        ' The chosen icon path is used only for this existence check; if the file is absent, no
        ' shortcut is touched.
        If Not IO.File.Exists(strFile) Then Return

        Dim appPath As String = IO.Path.Combine(DirectoryEx.GetFolderPath(DirectoryEx.SpecialFolder.Desktop), MainWindow.c_AppName + ".lnk")

        ' Both branches update the same two paths, Programs first and then desktop, because
        ' appPath and appPath2 are built identically.
        Select Case VersionHelper.IsWin7OrLater()
            Case True
                Dim appPath1 As String = IO.Path.Combine(DirectoryEx.GetFolderPath(DirectoryEx.SpecialFolder.CommonPrograms), MainWindow.c_AppName + ".lnk")
                Dim appPath2 As String = IO.Path.Combine(DirectoryEx.GetFolderPath(DirectoryEx.SpecialFolder.Desktop), MainWindow.c_AppName + ".lnk")
                CreateIcon(intNumber, appPath1)
                CreateIcon(intNumber, appPath2)

            Case False
                Dim appPath1 As String = IO.Path.Combine(DirectoryEx.GetFolderPath(DirectoryEx.SpecialFolder.CommonPrograms), MainWindow.c_AppName + ".lnk")
                CreateIcon(intNumber, appPath1)

                CreateIcon(intNumber, appPath)
        End Select
    End Sub

    Private Shared Function CreateIcon(ByVal intNumber As Integer, ByVal strFile As String) As Boolean
        ' Font size scales with the side, 7 for 16 pixels and 14 for 32 pixels, with no badge
        ' image and diffX of -1.
        Dim img16x16 As Bitmap = CreatePng(New Size(16, 16), intNumber, 7, Nothing, tbSplitStructure.SplitWidth, -1)
        Dim img32x32 As Bitmap = CreatePng(New Size(32, 32), intNumber, 14, Nothing, tbSplitStructure.SplitWidth, -1)

        Dim imgList As New List(Of System.Drawing.Image)
        imgList.Add(img16x16)
        imgList.Add(img32x32)

        CreateIcon(imgList, strFile)
        ' Disposal comes after the overload has used the images; the Nothing checks matter because
        ' CreatePng as shown returns Nothing.
        If img16x16 IsNot Nothing Then img16x16.Dispose()
        If img32x32 IsNot Nothing Then img32x32.Dispose()

        ' Returns True whatever the overload did.
        Return True
    End Function


    Private Shared Function CreatePng(ByVal imgSize As Size) As Image
        Return Nothing
    End Function

    Private Shared Function CreatePng(ByVal imgSize As Size, ByVal intNumber As Integer, ByVal fontSize As Single _
                                           , ByVal imgBadge As Image, ByVal split As tbSplitStructure, ByVal diffX As Integer) As Image
        Return Nothing
    End Function

End Class
