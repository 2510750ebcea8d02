Imports System.IO

''' <summary>
''' The client's scratch folder and file sizes.
''' </summary>
Public Class FileManager

    Public Shared ReadOnly Property Temp As String
        Get
            Return quameVik.CoreFoundation.Folder.UserTempDataPath
        End Get
    End Property

    ''' <summary>
    ''' Size of the file the user picked (0 when it is gone).
    ''' </summary>
    Public Shared Function RemoteSize(ByVal strPath As String) As Long
        Return LocalSize(strPath)
    End Function

    ''' <summary>
    ''' Size of a file in the client's folders (0 when it is missing).
    ''' </summary>
    Public Shared Function LocalSize(ByVal strPath As String) As Long
        If Not File.Exists(strPath) Then Return 0
        Return New FileInfo(strPath).Length
    End Function

End Class
