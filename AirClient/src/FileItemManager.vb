''' <summary>
''' The files handed on (to an email): each is kept under its key, the file's full path, with the
''' path it is sent from.
''' </summary>
Public Class FileItemManager

    Private ReadOnly mPaths As New Dictionary(Of String, String)

    ''' <summary>Keeps the item for its target (its Url) and gives back its key.</summary>
    Public Function SaveFileItem(item As MultiThreadDownloadItemInfo, target As Uri) As String
        item.Url = target.OriginalString
        SaveFile(item.File.FullName, item.DestinationPath)
        Return item.File.FullName
    End Function

    Public Sub OnFileItemUpdated(item As MultiThreadDownloadItemInfo)
        SaveFile(item.File.FullName, item.DestinationPath)
    End Sub

    Public Sub SaveFile(strKey As String, strPath As String)
        SyncLock mPaths
            mPaths(strKey) = strPath
        End SyncLock
    End Sub

    ''' <summary>The path kept under the key; Nothing for an unknown key.</summary>
    Public Function GetFileKey(strKey As String) As String
        SyncLock mPaths
            Dim strPath As String = Nothing
            mPaths.TryGetValue(strKey, strPath)
            Return strPath
        End SyncLock
    End Function

End Class
