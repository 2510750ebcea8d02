Imports System.Windows.Forms

''' <summary>The settings' job: a changed value is saved on close and shown by the next window; About opens from it and closes with it.</summary>
Public Class SettingsTests
    <Fact>
    Public Sub AChangedValueIsShownByTheNextSettingsWindowAndAboutOpens()
        Dim sortOrder As Integer
        Using settings As New AirClient.frmSettings(Nothing)
            settings.Show()
            Dim cbx = CType(settings.Controls.Find("cbxSortOrder", True)(0), ComboBox)
            sortOrder = 1 - cbx.SelectedIndex
            cbx.SelectedIndex = sortOrder
            CType(settings.Controls.Find("btnAbout", True)(0), RadioButton).PerformClick()
            Assert.Single(Application.OpenForms.OfType(Of AirClient.frmAbout)())
            CType(settings.Controls.Find("btnClose", True)(0), Button).PerformClick()
            Assert.Empty(Application.OpenForms.OfType(Of AirClient.frmAbout)())
        End Using
        Using settings As New AirClient.frmSettings(Nothing)
            settings.Show()
            Assert.Equal(sortOrder, CType(settings.Controls.Find("cbxSortOrder", True)(0), ComboBox).SelectedIndex)
            settings.Close()
        End Using
    End Sub

    ''' <summary>A setting takes effect: the file path chosen in the settings window receives the next download from the phone's files.</summary>
    <Fact>
    Public Sub AChosenFilePathReceivesTheNextDownload()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim previous As String = SetFilePath(folder)
        Dim server As PhoneServer = Nothing
        Dim socket As New quameVik.Android.AirSocket(StartPhone(server))
        Try
            socket.Login("demo@example.com", "demo123")
            Using frm As New AirClient.frmAndroidFile(Nothing, socket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00"))
                frm.Show()
                Dim tree As TreeView = frm.Controls.OfType(Of TreeView)().First()
                tree.SelectedNode = tree.Nodes(0).Nodes("/Download")
                Dim lvw As ListView = frm.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of ListView)()).First()
                lvw.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "readme.txt").Selected = True
                GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lvw, {EventArgs.Empty})
                Dim length As Long = New IO.FileInfo(IO.Path.Combine(SampleData, "phones", "9A271FFAZ00", "sdcard", "Download", "readme.txt")).Length
                Dim target As String = IO.Path.Combine(folder, "readme.txt")
                WaitFor(Function() IO.File.Exists(target) AndAlso New IO.FileInfo(target).Length = length)
                Assert.True(IO.File.Exists(target))
            End Using
        Finally
            SetFilePath(previous)
            socket.Close()
            server.Stop()
        End Try
    End Sub

    ''' <summary>Types the file path into the settings window and closes it (which saves it); gives back the path shown before.</summary>
    Private Function SetFilePath(path As String) As String
        Using settings As New AirClient.frmSettings(Nothing)
            settings.Show()
            Dim txt As Control = settings.Controls.Find("txtFilePath", True)(0)
            SetFilePath = txt.Text
            txt.Text = path
            settings.Close()
        End Using
    End Function
End Class
