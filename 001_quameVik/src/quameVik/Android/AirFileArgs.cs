using System.Collections.Generic;

namespace quameVik.Android;

/// <summary>
/// Files moving between the PC and a device.
/// </summary>
public class AirFileArgs : AirEventArgs
{
    public AirDevice SourceDevice { get; set; }

    public string Path { get; set; }

    public List<string> Paths { get; set; } = new List<string>();

    public List<string> Updates { get; set; } = new List<string>();

    public object Data { get; set; }
}
