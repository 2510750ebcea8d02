using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Threading;
using Newtonsoft.Json.Linq;

namespace quameVik.Android;

/// <summary>
/// The phones that announce themselves on the local network. The announcements are read every
/// three seconds from the server's /nearby list (AirSetting.ServerUrl).
/// </summary>
public class AirNearbyDevices
{
    private readonly Timer mTimer;

    public event EventHandler<AirNearbyDevicesChangedEventArgs> AirNearbyDeviceChangedEvent;
    public event EventHandler<AirNearbyDevicesErrorEventArgs> AirNearbyDeviceErrorEvent;
    public event EventHandler StartBonjour;
    public event EventHandler StopBonjour;

    public AirNearbyDevices()
    {
        mTimer = new Timer(_ => Search());
    }

    public List<AirDevice> Devices { get; } = new List<AirDevice>();

    public void Start()
    {
        mTimer.Change(0, 3000);
        StartBonjour?.Invoke(this, EventArgs.Empty);
    }

    public void Stop()
    {
        mTimer.Change(Timeout.Infinite, Timeout.Infinite);
        StopBonjour?.Invoke(this, EventArgs.Empty);
    }

    /// <summary>
    /// One search at a time: the timer's and a refresh's.
    /// </summary>
    public void Search()
    {
        lock (Devices)
        {
            SearchOnce();
        }
    }

    private void SearchOnce()
    {
        JArray list;
        try
        {
            using WebClient wc = new WebClient();
            list = JArray.Parse(wc.DownloadString(AirSetting.ServerUrl.TrimEnd('/') + "/nearby"));
        }
        catch (WebException)
        {
            AirNearbyDeviceErrorEvent?.Invoke(this, new AirNearbyDevicesErrorEventArgs { Type = AirNearbyDevicesErrorEventType.StartFailureBonjourService });
            list = new JArray(); // none is known now: found again, each is added again
        }

        List<string> serials = list.Select(j => (string)j["serial"]).ToList();
        foreach (AirDevice gone in Devices.Where(d => !serials.Contains(d.SerialNumber)).ToList())
        {
            Devices.Remove(gone);
            AirNearbyDeviceChangedEvent?.Invoke(this, new AirNearbyDevicesChangedEventArgs { Type = AirNearbyDevicesChangedEventType.Remove, Device = gone });
        }

        foreach (JObject jo in list.Where(j => Devices.All(d => d.SerialNumber != (string)j["serial"])))
        {
            AirDevice dev = new AirDevice { DeviceType = AirDeviceType.Nearby };
            dev.Load(jo);
            dev.AirSocket = new AirSocket(new AirSocket(), dev);
            Devices.Add(dev);
            AirNearbyDeviceChangedEvent?.Invoke(this, new AirNearbyDevicesChangedEventArgs { Type = AirNearbyDevicesChangedEventType.Add, Device = dev });
        }
    }
}
