namespace quameVik.Android;

public partial class UsbDevice
{
    /// <summary>
    /// The adb serial, as the USB guide names it.
    /// </summary>
    public string ID => DeviceID;

    /// <summary>
    /// The phone's Android API level (ro.build.version.sdk), 0 until it is read.
    /// </summary>
    public int SDK { get; set; }
}
