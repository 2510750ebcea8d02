using System;
using quameVik.CoreFoundation;

namespace quameVik.Android;

public partial class AirDevice
{
    /// <summary>
    /// The files and photos are read straight from the phone, so they are there once the phone is linked.
    /// </summary>
    public DeviceStatus GetDeviceStatus(DeviceWorkType workType)
    {
        return AirSocket != null ? DeviceStatus.LoadComplate : DeviceStatus.Loading;
    }

    /// <summary>
    /// Whether the phone's contacts could be read.
    /// </summary>
    public DeviceStatus GetLoadContactStatus()
    {
        try
        {
            return Contacts != null ? DeviceStatus.LoadComplate : DeviceStatus.LoadFail;
        }
        catch (Exception)
        {
            return DeviceStatus.LoadFail;
        }
    }
}
