using System.Collections.Generic;

namespace quameVik.Android;

public partial class AirDevice
{
    /// <summary>What the client keeps for this phone during the session.</summary>
    public AirDeviceSettings Settings { get; } = new AirDeviceSettings();

    /// <summary>The phone's link: its socket.</summary>
    public AirSocket Connection => AirSocket;
}

public partial class AirDeviceSettings
{
    /// <summary>The last answer of the phone to each input-method command (start, close).</summary>
    public Dictionary<AirIMECmdType, AirErrorCode> AirImeSharedInfo { get; } = new Dictionary<AirIMECmdType, AirErrorCode>();

    public void SetAirImeSharedInfo(AirIMECmdType cmd, AirErrorCode code)
    {
        AirImeSharedInfo[cmd] = code;
    }
}
