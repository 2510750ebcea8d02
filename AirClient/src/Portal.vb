Namespace Portal
    ''' <summary>
    ''' The pictures the forms share, each loaded once by its key (ResHelper: "A.B.C" is A\B\C.png in
    ''' the program's folder; a missing file gives Nothing).
    ''' </summary>
    Public Class Portal
        Private Shared mInstance As Portal
        Private ReadOnly mImages As New Dictionary(Of String, Image)

        Public Shared Function GetInstance() As Portal
            If mInstance Is Nothing Then
                mInstance = New Portal()
            End If
            Return mInstance
        End Function

        Public Function GetSharedImage(key As String) As Image
            SyncLock mImages
                If Not mImages.ContainsKey(key) Then
                    mImages(key) = ResHelper.GetBitmap(key)
                End If
                Return mImages(key)
            End SyncLock
        End Function
    End Class
End Namespace
