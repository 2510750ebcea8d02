namespace quameVik.Android;

/// <summary>
/// A phone on USB, as adb lists it.
/// </summary>
public partial class UsbDevice
{
    public string DeviceID { get; set; }

    public string ProductModel { get; set; }

    public AndroidDeviceState State { get; set; }

    /// <summary>
    /// The phone is one of the signed-in account's.
    /// </summary>
    public bool IsAirDevice { get; set; }

    public bool IsOffline => State == AndroidDeviceState.Offline;

    public bool IsUnauthorized => State == AndroidDeviceState.unauthorized;

    public bool IsConnecting => State == AndroidDeviceState.AirConnection || State == AndroidDeviceState.RegularConnection;

    public bool IsAirConnect => State == AndroidDeviceState.AirConnection || State == AndroidDeviceState.AirOK;

    /// <summary>
    /// The pairing page asked to connect the phone by its QR code.
    /// </summary>
    public void QRdeviceState(string deviceID, string command)
    {
        State = AndroidDeviceState.QRCodeConnection;
    }
}
