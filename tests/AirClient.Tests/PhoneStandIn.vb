Imports System.Net
Imports System.Net.Sockets
Imports quameVik.Android

''' <summary>The phone stand-in for a test: on a free local port, with the sample data beside the tests or a given folder.</summary>
Friend Module PhoneStandIn
    Friend ReadOnly SampleData As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(PhoneServer).Assembly.Location), "data")

    ''' <summary>Starts the stand-in and gives back its address.</summary>
    Friend Function StartPhone(ByRef server As PhoneServer, Optional data As String = Nothing) As String
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        server = New PhoneServer(port, If(data, SampleData))
        server.Start()
        Return "http://127.0.0.1:" & port
    End Function

    ''' <summary>A copy of the sample data in a new temporary folder, for a test that changes it.</summary>
    Friend Function SampleDataCopy() As String
        Dim data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        My.Computer.FileSystem.CopyDirectory(SampleData, data)
        Return data
    End Function

    ''' <summary>Runs job on a copy of the sample data, signed in to the sample account on a stand-in of its own.</summary>
    Friend Sub WithData(job As Action(Of String))
        Dim data As String = SampleDataCopy()
        Dim server As PhoneServer = Nothing
        DesktopCachedData.Instance.AirSocket = New AirSocket(StartPhone(server, data))
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            job(data)
        Finally
            DesktopCachedData.Instance.AirSocket.Close()
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub

    ''' <summary>The adb stand-in of this checkout (stubs/adb).</summary>
    Friend Function AdbStandIn() As String
        Dim dir As String = IO.Path.GetDirectoryName(GetType(PhoneServer).Assembly.Location)
        While Not IO.File.Exists(IO.Path.Combine(dir, "stubs", "adb"))
            dir = IO.Path.GetDirectoryName(dir)
        End While
        Return IO.Path.Combine(dir, "stubs", "adb")
    End Function

    ''' <summary>Lets the window's messages run until done holds, for 10 s at most.</summary>
    Friend Sub WaitFor(done As Func(Of Boolean))
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Not done() AndAlso sw.ElapsedMilliseconds < 10000
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub
End Module
