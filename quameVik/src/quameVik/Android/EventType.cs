namespace quameVik.Android;

/// <summary>
/// The kind of a device-layer event.
/// </summary>
public enum EventType
{
    None,
    Connect,
    UpdateNotifi,
    GetNotifiFinish,
    AddNotifi,
    USBMode,
    NewSMS,
    AutoConnectFailed,
    UpdateDevicesSuccess
}
