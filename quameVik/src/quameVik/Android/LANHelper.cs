using System.Linq;
using System.Net;
using System.Net.NetworkInformation;
using System.Net.Sockets;

namespace quameVik.Android;

public static class LANHelper
{
    /// <summary>
    /// True when the device's address shares its first three parts with one of this PC's.
    /// </summary>
    public static bool IsSameSubnet(AirDevice dev)
    {
        if (dev == null || !IPAddress.TryParse(dev.IP, out IPAddress ip))
        {
            return false;
        }

        byte[] b = ip.GetAddressBytes();
        return NetworkInterface.GetAllNetworkInterfaces()
            .SelectMany(n => n.GetIPProperties().UnicastAddresses)
            .Select(a => a.Address)
            .Where(a => a.AddressFamily == AddressFamily.InterNetwork)
            .Any(a => a.GetAddressBytes().Take(3).SequenceEqual(b.Take(3)));
    }
}
