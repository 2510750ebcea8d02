using System.Collections.Generic;
using quameVik.CoreFoundation;

namespace quameVik.Android;

/// <summary>
/// Files moving between the PC and a device.
/// </summary>
public class AirFileArgs : AirEventArgs
{
    public AirDevice SourceDevice { get; set; }

    public string Path { get; set; }

    public List<string> Paths { get; set; } = new List<string>();

    public List<MultiThreadDownloadItemInfo> Updates { get; set; } = new List<MultiThreadDownloadItemInfo>();

    public object Data { get; set; }
}
