using System.Collections.Generic;

namespace quameVik.Android;

/// <summary>
/// One app of a phone and the notifications it has shown (AirNotify.AppName).
/// </summary>
public class AirAppInfo
{
    public string AppName { get; set; }

    public AirDevice Device { get; set; }

    public List<AirNotify> Notifies { get; } = new List<AirNotify>();
}
