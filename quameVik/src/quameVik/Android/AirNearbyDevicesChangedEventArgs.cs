using System;

namespace quameVik.Android;

public class AirNearbyDevicesChangedEventArgs : EventArgs
{
    public AirNearbyDevicesChangedEventType Type { get; set; }

    public AirDevice Device { get; set; }
}
