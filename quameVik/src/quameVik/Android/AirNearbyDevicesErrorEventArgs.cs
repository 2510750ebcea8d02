using System;

namespace quameVik.Android;

public class AirNearbyDevicesErrorEventArgs : EventArgs
{
    public AirNearbyDevicesErrorEventType Type { get; set; }
}
