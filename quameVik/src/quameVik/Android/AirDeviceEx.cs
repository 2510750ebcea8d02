using System.Text;

namespace quameVik.Android;

/// <summary>
/// A device as the shell extension's command text carries it (device and nearby items).
/// </summary>
public class AirDeviceEx
{
    public string DeviceID;

    public string NickName;

    public string Icon;

    public override string ToString()
    {
        StringBuilder sb = new StringBuilder();
        sb.Append("\r\n<device_id>").Append(DeviceID).Append("</device_id>");
        sb.Append("\r\n<nick_name>").Append(NickName).Append("</nick_name>");
        sb.Append("\r\n<icon>").Append(Icon).Append("</icon>");
        return sb.ToString();
    }
}
