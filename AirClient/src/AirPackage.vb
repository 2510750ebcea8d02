' Lets the user pick one or more files, lists each by name in the mContextMenuPush menu under
' butSend, and when an entry is clicked opens a send-files popup with that file queued for every
' device the device manager iterates. selectedFiles carries the dialog result from the button
' click to PushSelFiles, so PushSelFiles only runs after a successful selection.
Imports System.IO
Imports AirDroid_CefSharp.WinForms.Internals
Imports quameVik.Android

''' <summary>
''' 一键安装应用
''' </summary>
Partial Public Class AirPackage
    Inherits UserControl

    Private selectedFiles As String()

    Private ReadOnly Property Devices As AirDeviceManager
        Get
            Return Program.Framework.Devices
        End Get
    End Property

    Private Sub butSend_Click(sender As Object, e As EventArgs)
        Dim dlg As New OpenFileDialog()
        dlg.Multiselect = True

        Dim dr = dlg.ShowDialog(Me.FindForm())
        If dr = DialogResult.OK Then
            selectedFiles = dlg.FileNames

            For Each item In selectedFiles
                Console.WriteLine(item)
            Next

            PushSelFiles()
        End If
    End Sub

    Private Sub PushSelFiles()
        For Each f As String In selectedFiles
            Dim fileinfo = New FileInfo(f)

            Dim menuItem = New ToolStripMenuItem
            menuItem.Font = New Font("微软雅黑", 9)
            menuItem.Text = fileinfo.Name
            menuItem.Image = My.Resources.FolderContextMenu
            mContextMenuPush.Items.Add(menuItem)

            ' Each handler captures the path from its own loop iteration, so clicking an entry
            ' pushes that entry's file.
            AddHandler menuItem.Click, Sub(sender, e) PushPackage(sender, f)
        Next

        mContextMenuPush.Show(butSend, 0, butSend.Bottom)
    End Sub

    Private Sub PushPackage(sender As ToolStripMenuItem, filePath As String)
        ' A new popup is created on each click; HandleAllDevices runs the lambda once per device,
        ' so the same path is added once under each device serial.
        Dim sendFilesPage As New frmSendFilesPopup()

        Devices.HandleAllDevices(
            Sub(device)
                sendFilesPage.AddFileToTask(device.Serial, filePath, False)
            End Sub)
        sendFilesPage.Show()
    End Sub

    Private Sub AirPackage_Load(sender As Object, e As EventArgs)
        tbTipItemNull.WatermarkText = My.Resources.AppReport_EmptyPrompt
    End Sub

    Private Sub tbEmptyTips_Paint(sender As Object, e As PaintEventArgs)
    End Sub

    Private Sub AirPackage_SizeChanged(sender As Object, e As EventArgs)
        Console.WriteLine("AirPackage -> AirPackage_SizeChanged.")
        ' Centers the tip horizontally: with Width 400 and a tip 200 wide, Left becomes 100.
        tbTipItemNull.Left = (Me.Width - tbTipItemNull.Width) / 2
    End Sub

    Private Sub AirPackage_ClientSizeChanged(sender As Object, e As EventArgs)
    End Sub

End Class
