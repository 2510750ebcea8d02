Imports System.IO
Imports System.Threading

''' <summary>
''' Sends files to phones and shows each one's state: every file added is uploaded to the
''' Download folder of its phone, one after the other, once the window shows.
''' </summary>
Public Class frmSendFilesPopup

    Public Const RemoteFolder As String = "/Download/"

    ''' <summary>Sends the files and folders to the phone in a window of its own.</summary>
    Public Shared Sub Send(dev As AirDevice, paths As String())
        Dim popup As New frmSendFilesPopup()
        For Each strPath As String In paths
            popup.AddFileToTask(dev, strPath, Directory.Exists(strPath))
        Next
        popup.Show()
    End Sub

    ''' <summary>
    ''' Queues a file, or every file under a folder (kept in that folder on the phone), for the phone
    ''' with this serial number, or for this phone (AirDevice) when the account has none of its number;
    ''' a phone with no number (a friend's, when the friend has no main phone) is no such phone.
    ''' </summary>
    Public Sub AddFileToTask(ByVal serial As Object, ByVal filePath As String, ByVal blnIsFolder As Boolean)
        Dim dev As AirDevice = TryCast(serial, AirDevice)
        Dim files As String() = If(blnIsFolder, Directory.GetFiles(filePath, "*", SearchOption.AllDirectories), New String() {filePath})
        For Each f As String In files
            Dim item As New ListViewItem(New String() {f.Substring(Path.GetDirectoryName(filePath.TrimEnd(Path.DirectorySeparatorChar)).Length).TrimStart(Path.DirectorySeparatorChar), If(dev Is Nothing, CStr(serial), dev.SerialNumber), "Waiting"})
            item.Tag = f
            item.SubItems(1).Tag = dev
            lvwTasks.Items.Add(item)
        Next
    End Sub

    Private Sub frmSendFilesPopup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim items As ListViewItem() = lvwTasks.Items.Cast(Of ListViewItem)().ToArray()
        Dim th As New Thread(Sub() SendAll(items))
        th.IsBackground = True
        th.Start()
    End Sub

    Private Sub SendAll(ByVal items As ListViewItem())
        Dim socket As AirSocket = DesktopCachedData.Instance.AirSocket
        For Each item In items
            SetState(item, "Sending")
            Dim strState As String = "Sent"
            Try
                Dim dev As AirDevice = If(socket?.DeviceController.GetDevice(item.SubItems(1).Text), TryCast(item.SubItems(1).Tag, AirDevice))
                If dev Is Nothing OrElse String.IsNullOrEmpty(dev.SerialNumber) Then
                    strState = "No such phone"
                Else
                    dev.UploadFile(CStr(item.Tag), RemoteFolder & item.Text.Replace(Path.DirectorySeparatorChar, "/"c))
                End If
            Catch ex As Exception
                Logger.WriteLine(ex)
                strState = "Failed"
            End Try
            SetState(item, strState)
        Next
    End Sub

    Private Sub SetState(ByVal item As ListViewItem, ByVal strState As String)
        If Not Me.IsDisposed Then
            Me.BeginInvoke(Sub() item.SubItems(2).Text = strState)
        End If
    End Sub

End Class
