Namespace My

    ''' <summary>
    ''' The start: the settings (AirSetting.ServerUrl from AirSetting.ini), the account's link, the
    ''' sign-in, then the device link; the main window follows (OnCreateMainForm).
    ''' </summary>
    Partial Friend Class MyApplication

        ''' <summary>The phones on the local network, searched from the start on.</summary>
        Friend Property NearbyDevices As AirNearbyDevices

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            DesktopCachedData.Instance.AirSocket = New AirSocket(AirSetting.ServerUrl)
            Using login As New frmAirLogin()
                If login.ShowDialog() <> DialogResult.OK Then
                    e.Cancel = True
                    Return
                End If
            End Using

            UsbDeviceDetector.GetInstance().IsTimingEnabled = True
            NearbyDevices = New AirNearbyDevices()
            NearbyDevices.Start()
            MultiThreadDownload.GetInstance()
        End Sub
    End Class

End Namespace
