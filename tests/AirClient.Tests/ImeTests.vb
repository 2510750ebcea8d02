Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The input method's job: once it is switched on, a key typed on the PC reaches the phone stand-in.</summary>
Public Class ImeTests
    <Fact>
    Public Sub ATypedKeyReachesThePhone()
        Dim data As String = SampleData
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server, data)
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = DesktopCachedData.Instance.AirSocket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Using host As New Form()
                Dim ime As New AirClient.ucAirIme(dev)
                host.Controls.Add(ime)
                host.Show()
                ime.ThreadStartAirIme()
                Dim input As Control = ime.Controls.OfType(Of AirClient.ucAirImeInput)().Single()
                Assert.True(input.Visible)
                Dim raise = Sub(c As Control, name As String, e As EventArgs) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
                raise(input.Controls.Find("btnHint", True).Single(), "OnClick", EventArgs.Empty)
                raise(input.Controls.Find("txtInput", True).Single(), "OnKeyPress", New KeyPressEventArgs("h"c))
            End Using
            Assert.Contains("""code"":104", IO.File.ReadAllLines(IO.Path.Combine(data, "phones", "9A271FFAZ00", "log.txt")).Last())
        Finally
            DesktopCachedData.Instance.AirSocket.Close()
            server.Stop()
        End Try
    End Sub
End Class
