Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The clipboard's job: a phone's push goes onto the PC's clipboard; text copied on the PC after it reaches the phones through the main window's clipboard window; a picture is not sent; text copied on the PC after a copy in the program leaves the window there.</summary>
Public Class ClipboardTests
    <Fact>
    Public Sub TextCopiedOnThePCReachesThePhone()
        Dim data As String = SampleDataCopy()
        Dim server As PhoneServer = Nothing
        DesktopCachedData.Instance.AirSocket = New AirSocket(StartPhone(server, data))
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
            main.Show()
            IO.File.WriteAllText(IO.Directory.CreateDirectory(IO.Path.Combine(data, "phones", "R58M12ABCDE", "incoming")).FullName & "/c.json", "{""type"":""clipboard"",""text"":""from the phone""}")
            WaitFor(Function() Clipboard.ContainsText() AndAlso Clipboard.GetText() = "from the phone")
            Assert.Equal("from the phone", Clipboard.GetText())
            ' A picture copied by another program sends nothing, and the window stays.
            Process.Start("sh", "-c ""xclip -selection clipboard -t image/png -i " & IO.Path.Combine(data, "phones", "9A271FFAZ00", "screen.png") & " >/dev/null 2>&1""").WaitForExit()
            Dim sw As Stopwatch = Stopwatch.StartNew()
            WaitFor(Function() sw.ElapsedMilliseconds > 2000)
            Assert.True(main.Visible)
            Dim text As String = "copied on the PC " & Date.Now.Ticks
            Process.Start("sh", "-c ""printf '" & text & "' | xclip -selection clipboard >/dev/null 2>&1""").WaitForExit()
            Dim file As String = IO.Path.Combine(data, "phones", "9A271FFAZ00", "clipboard.txt")
            WaitFor(Function() IO.File.Exists(file) AndAlso IO.File.ReadAllText(file) = text)
            Assert.Equal(text, IO.File.ReadAllText(file))
            Assert.True(main.Visible)
            ' Text copied from a box of the program (it reaches the phones first), then on the PC: the window stays.
            Using box As New TextBox With {.Text = "copied in the program"}
                main.Controls.Add(box)
                box.SelectAll()
                box.Copy()
                sw.Restart()
                WaitFor(Function() sw.ElapsedMilliseconds > 1000)
            End Using
            Process.Start("sh", "-c ""printf 'then on the PC' | xclip -selection clipboard >/dev/null 2>&1""").WaitForExit()
            sw.Restart()
            WaitFor(Function() sw.ElapsedMilliseconds > 2000)
            Assert.True(main.Visible)
            main.Close()
        Finally
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
