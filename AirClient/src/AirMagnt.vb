''' <summary>
''' Usage counts (analytics, a plain stand-in): how often each named feature was clicked, kept in
''' memory and sent nowhere.
''' </summary>
Public Class AirMagnt
    Private Shared ReadOnly mItems As New Dictionary(Of String, AirMagnt)

    Public Property ClickTime As Integer

    Public Shared Function GetAndAdd(strName As String) As AirMagnt
        SyncLock mItems
            If Not mItems.ContainsKey(strName) Then
                mItems(strName) = New AirMagnt()
            End If
            Return mItems(strName)
        End SyncLock
    End Function

    Public Sub AddClickTime()
        ClickTime += 1
    End Sub
End Class
