using System;
using System.Collections.Generic;

namespace quameVik.Android;

/// <summary>
/// The arguments of the device layer's events: an event name or type, the device and a value.
/// </summary>
public class AirEventArgs : EventArgs
{
    public AirEventArgs()
    {
    }

    public AirEventArgs(object value)
    {
        Value = value;
        EventName = value as string;
    }

    public AirEventArgs(EventType type)
    {
        EventType = type;
    }

    public EventType EventType { get; set; }

    public string EventName { get; set; }

    public AirDevice Device { get; set; }

    public AirDevice MAndroid => Device;

    public string ModelName => Device?.Model?.ToString();

    public object Value { get; set; }

    public bool BooleanValue => Value is bool b && b;

    /// <summary>
    /// Named values of the event (e.g. "pid", "groupid", "number").
    /// </summary>
    public Dictionary<string, object> Parameters { get; } = new Dictionary<string, object>();

    public Dictionary<string, object> EventData { get; } = new Dictionary<string, object>();
}
