using System.Linq;
using System.Net;

namespace quameVik.Android;

/// <summary>
/// Switches the input method of the phone at an address (1 start, 2 close).
/// </summary>
public static class AndeventAirIMEHelper
{
    public static AirErrorCode StartUseAirime(string devIP, int cmd = 1)
    {
        AirDevice dev = DesktopCachedData.Instance.AirSocket?.DeviceController.FirstOrDefault(d => d.IP == devIP);
        if (dev == null)
        {
            return AirErrorCode.DeviceNotFound;
        }

        try
        {
            return dev.SetAirIme((AirIMECmdType)cmd);
        }
        catch (WebException)
        {
            return AirErrorCode.Failed;
        }
    }
}
