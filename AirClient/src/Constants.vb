''' <summary>
''' The client's constants: the phone app that the USB guide starts over adb.
''' </summary>
Public NotInheritable Class Constants
    Public Const PackageName As String = "com.quamevik.phone"
    Public Const ActivityName As String = ".MainActivity"
End Class
