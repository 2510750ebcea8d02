using System.Collections.Generic;

namespace quameVik.Android;

/// <summary>
/// A command that the USB connection page sends, as JSON: its name and its named parameters
/// (e.g. {"command": "connectDevice", "parameters": {"deviceID": "..."}}).
/// </summary>
public class Command
{
    public string command { get; set; }

    public Dictionary<string, string> parameters { get; set; } = new Dictionary<string, string>();
}
