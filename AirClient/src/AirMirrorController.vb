Imports System.Net.Sockets

''' <summary>
''' The mirroring channels to the phones on USB: adb forwards a local port to the phone app's
''' socket, and a client connected to it is the channel.
''' </summary>
Public Class AirMirrorController
    Public Shared ReadOnly Manager As New AirMirrorController()

    Private ReadOnly mClients As New Dictionary(Of String, TcpClient)

    ''' <summary>The phone's channel, Nothing when none was opened.</summary>
    Public Function Client(id As String) As TcpClient
        SyncLock mClients
            Dim c As TcpClient = Nothing
            mClients.TryGetValue(id, c)
            Return c
        End SyncLock
    End Function

    ''' <summary>Starts the phone app and opens its channel; AirMirroException(ADBConnectionTimeout) when it does not answer in 5 seconds.</summary>
    Public Function Start(id As String) As Task
        Return Task.Run(Sub()
                            ' The phone's old channel is dropped: only the one this start opens counts.
                            SyncLock mClients
                                Client(id)?.Close()
                                mClients.Remove(id)
                            End SyncLock
                            Status.ADB.Execute(id, $"shell am start -n {Constants.PackageName}/{Constants.ActivityName}")
                            Dim port As Integer
                            If Not Integer.TryParse(Status.ADB.Execute(id, $"forward tcp:0 localabstract:{Constants.PackageName}").Trim(), port) Then Throw New AirMirroException(AirErrorCode.ADBConnectionTimeout)
                            Dim c As New TcpClient()
                            If Not c.ConnectAsync("127.0.0.1", port).Wait(5000) Then Throw New AirMirroException(AirErrorCode.ADBConnectionTimeout)
                            SyncLock mClients
                                mClients(id) = c
                            End SyncLock
                        End Sub)
    End Function
End Class
