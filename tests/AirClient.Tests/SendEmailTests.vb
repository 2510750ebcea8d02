Imports System.Configuration
Imports System.Net.Configuration
Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The send-by-email job: the page attaches a dropped file and mails it through the config's mail server (the stand-in's).</summary>
Public Class SendEmailTests
    <Fact>
    Public Sub ThePageMailsADroppedFileToTwoAddresses()
        OnPage(Sub(page, mail)
                   Dim bytes As Byte() = Text.Encoding.ASCII.GetBytes("the report's bytes")
                   ' withFolder also drops the file's temporary folder; the email must carry only
                   ' the file.
                   Drop(page, "report.txt", bytes, True)
                   page.Controls.Find("txtEmail", True)(0).Text = "alice@example.com, bob@example.org"
                   page.Controls.Find("txtSubject", True)(0).Text = "Report"
                   Click(page.Controls.Find("btnSend", True)(0))
                   WaitFor(Function() page.Controls.Find("pnlSuccess", True)(0).Visible)
                   ' MailServer stores each received email as one file in the folder. Single shows
                   ' that both addresses got one email.
                   Dim sent As String = IO.File.ReadAllText(IO.Directory.GetFiles(mail).Single())
                   ' Both recipients appear on a single To header.
                   Assert.Contains("To: alice@example.com, bob@example.org", sent)
                   Assert.Contains("filename=report.txt", sent)
                   ' The attachment's content appears in the email as the Base64 of its bytes.
                   Assert.Contains(Convert.ToBase64String(bytes), sent)
               End Sub)
    End Sub

    <Fact>
    Public Sub AfterASendTheAttachmentLimitStartsAgain()
        OnPage(Sub(page, mail)
                   ' Nineteen drops fill the page's attachment limit.
                   For i = 1 To 19 ' the most one email takes
                       Drop(page, "part" & i & ".txt", {CByte(i)})
                   Next
                   page.Controls.Find("txtEmail", True)(0).Text = "alice@example.com"
                   Click(page.Controls.Find("btnSend", True)(0))
                   WaitFor(Function() page.Controls.Find("pnlSuccess", True)(0).Visible)
                   ' Once the send has succeeded the count starts over, so a twentieth file is
                   ' taken and pnlFile shows.
                   Drop(page, "next.txt", {20})
                   Assert.True(page.Controls.Find("pnlFile", True)(0).Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ABadAddressIsShownAndNothingIsSent()
        OnPage(Sub(page, mail)
                   Drop(page, "report.txt", {1, 2, 3})
                   page.Controls.Find("txtEmail", True)(0).Text = "a@"
                   Dim shown As String = Nothing
                   ' The error box is modal, so the Click below does not return while it is open.
                   ' This timer's ticks run inside the box's message loop, find the box by its
                   ' title and close it.
                   Using t As New Timer With {.Interval = 50}
                       AddHandler t.Tick, Sub()
                                              Dim box As Form = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Text = "The email was not sent")
                                              If box Is Nothing Then Return
                                              shown = box.Text
                                              box.Close()
                                          End Sub
                       t.Start()
                       Click(page.Controls.Find("btnSend", True)(0))
                       WaitFor(Function() shown IsNot Nothing)
                   End Using
                   Assert.Equal("The email was not sent", shown)
                   Assert.False(page.Controls.Find("pnlSuccess", True)(0).Visible)
                   ' The mail folder is empty: the bad address stopped the send before anything
                   ' reached the server.
                   Assert.Empty(IO.Directory.GetFiles(mail))
               End Sub)
    End Sub

    ''' <summary>Opens the home page's email view with the phone and mail stand-ins running; the guide over it is closed with its Cancel.</summary>
    Private Sub OnPage(test As Action(Of Form, String))
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server)
        ' Binding to port 0 lets the system pick a free port; the port is read and the listener
        ' released so MailServer can bind it.
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0) ' a free port for the mail
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "mail" & Guid.NewGuid().ToString("N"))
        Dim mail As New MailServer(port, folder)
        mail.Start()
        ' From and Host are taken from the program's own config file, next to its assembly.
        Dim program As SmtpSection = CType(ConfigurationManager.OpenExeConfiguration(GetType(AirClient.FrmMain).Assembly.Location).GetSection("system.net/mailSettings/smtp"), SmtpSection)
        ' The values are copied into this process's SMTP settings, with the port changed to
        ' MailServer's, so mail sent from the test process goes to MailServer.
        With CType(ConfigurationManager.GetSection("system.net/mailSettings/smtp"), SmtpSection) ' the program's config, on that port
            .From = program.From
            .Network.Host = program.Network.Host
            .Network.Port = port
        End With
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Using home As New AirClient.frmAirMirrorHome(AirClient.FrmMain.Instance)
                home.Show()
                home.SwitchView(AirClient.frmAirMirrorHome.ViewStyle.SendbyEmail)
                ' Switching to the email view opens the guide form; both of its buttons must lie
                ' inside its client area.
                Dim guide As AirClient.frmSendMailGuide = Application.OpenForms.OfType(Of AirClient.frmSendMailGuide)().Single()
                Dim cancel As Control = guide.Controls.Find("btnCancel", True)(0)
                Assert.True(guide.ClientRectangle.Contains(guide.Controls.Find("btnUseNow", True)(0).Bounds) AndAlso guide.ClientRectangle.Contains(cancel.Bounds))
                Click(cancel)
                Assert.True(guide.IsDisposed)
                ' The page under test is the frmSendFileByEmail hosted in pnlLeft; test also gets
                ' the folder where the mail server stores received emails.
                test(home.Controls.Find("pnlLeft", True)(0).Controls.OfType(Of AirClient.frmSendFileByEmail)().Single(), folder)
            End Using
        Finally
            DesktopCachedData.Instance.AirSocket.Close()
            server.Stop()
            mail.Stop()
        End Try
    End Sub

    ''' <summary>Clicks the control, which must be shown.</summary>
    Private Sub Click(c As Control)
        ' OnClick fires even on a hidden control, so Click first checks that the control is shown,
        ' like a real user's click.
        Assert.True(c.Visible, c.Name & " is hidden")
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Drops a new file of the given bytes on the page's body; withFolder drops its folder too (no file: left out).</summary>
    Private Sub Drop(page As Form, name As String, bytes As Byte(), Optional withFolder As Boolean = False)
        ' Each drop gets its own new folder, so names can repeat across drops and the folder can
        ' be dropped on its own.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"), name)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        IO.File.WriteAllBytes(path, bytes)
        ' The FileDrop data is an array of paths; with withFolder, the folder comes first and the
        ' file second.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, If(withFolder, {IO.Path.GetDirectoryName(path), path}, {path})), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        ' OnDragDrop is raised on pnlMain by reflection, with no drag-enter beforehand.
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(page.Controls.Find("pnlMain", True)(0), {e})
    End Sub
End Class
