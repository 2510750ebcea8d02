''' <summary>
''' The pages' reads of the signed-in account's data.
''' </summary>
Public NotInheritable Class DataFacade

    ''' <summary>The nickname of each of the account's phones, by serial number.</summary>
    Public Shared Function LoadAllDevicesNickname() As Dictionary(Of String, String)
        Return DesktopCachedData.Instance.AirSocket.DeviceController.GetDevices().ToDictionary(Function(dev) dev.SerialNumber, Function(dev) dev.NickName)
    End Function
End Class
