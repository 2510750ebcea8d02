''' <summary>
''' Sends the files under dropped folders to the phone chosen in the main window, in the window
''' that sends files (frmSendFilesPopup).
''' </summary>
Public NotInheritable Class DirectoryUploadTask

    Public Shared Sub Start(paths As String())
        Dim dev As AirDevice = FrmMain.Instance.DeviceNow
        If dev Is Nothing Then Return
        frmSendFilesPopup.Send(dev, paths)
    End Sub
End Class
