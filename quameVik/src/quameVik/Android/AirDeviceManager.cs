/*
 * Keeps the account's device list under a lock and reconciles it with the server's device array,
 * matching entries by their "serial" value. Readers get copies of the list, so lookups,
 * enumeration and HandleAllDevices never hold the lock while callers run. Update creates a child
 * AirSocket from the shared socket for each new device. It raises the added, removed and rename
 * notifications only after the lock is released.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace quameVik.Android;

/// <summary>
/// The phones of the signed-in account: the one device list, filled from the server's answers
/// and kept by serial number.
/// </summary>
public class AirDeviceManager : IEnumerable<AirDevice>, IContactsInterface
{
    private readonly AirSocket mSocket;
    /// <summary>
    /// Guarded by locking on itself; every read goes through a copied snapshot.
    /// </summary>
    private readonly List<AirDevice> mDevices = new List<AirDevice>();

    public event Action<AirDevice> OnAirDeviceAdded;
    public event Action<AirDevice> OnAirDeviceRemoved;
    public event Action OnClearDevice;
    public event EventHandler<AirUnreadMsgArgs> OnUnreadMsgChanged;
    public event EventHandler<AirEventArgs> OnAddContact;
    public event EventHandler<AirEventArgs> OnAddGroup;

    public AirDeviceManager(AirSocket socket)
    {
        mSocket = socket;
    }

    public int DeviceCount
    {
        get { lock (mDevices) return mDevices.Count; }
    }

    public List<AirDevice> GetDevices()
    {
        lock (mDevices) return mDevices.ToList();
    }

    public AirDevice GetDevice(string serial)
    {
        return GetDevices().FirstOrDefault(d => d.SerialNumber == serial);
    }

    public AirDevice GetDevBySck(AirSocket sck)
    {
        // Falls back to the first device when the socket or its Device is null, and returns null
        // when the list is empty.
        return sck?.Device ?? GetDevices().FirstOrDefault();
    }

    public void HandleAllDevices(Action<AirDevice> action)
    {
        GetDevices().ForEach(action);
    }

    public int GetUnreadMsgCount(string serial)
    {
        // Zero when no device has that serial.
        return GetDevice(serial)?.UnreadMsgCount ?? 0;
    }

    internal void RaiseUnreadMsgChanged(AirDevice dev)
    {
        OnUnreadMsgChanged?.Invoke(this, new AirUnreadMsgArgs { Device = dev, Count = dev.UnreadMsgCount });
    }

    internal void RaiseContactAdded(AirDevice dev, JToken contact)
    {
        // The sender here is the device, not the manager.
        OnAddContact?.Invoke(dev, new AirEventArgs(contact) { Device = dev });
    }

    /// <summary>
    /// Keeps the phones still bound (their details refreshed; a renamed one is a change of the device),
    /// adds the new ones, drops the gone ones.
    /// </summary>
    public void Update(JArray details)
    {
        List<AirDevice> added = new List<AirDevice>(), renamed = new List<AirDevice>(), removed;
        lock (mDevices)
        {
            foreach (JObject jo in details)
            {
                // A repeated serial in details finds the device its earlier entry added and loads
                // it again, so no duplicate is created.
                AirDevice dev = mDevices.FirstOrDefault(d => d.SerialNumber == (string)jo["serial"]);
                if (dev == null)
                {
                    dev = new AirDevice();
                    dev.AirSocket = new AirSocket(mSocket, dev);
                    mDevices.Add(dev);
                    added.Add(dev);
                }

                string name = dev.NickName;
                dev.Load(jo);
                // The name is read before Load. A new device starts with a null name, so it counts
                // as added, not renamed.
                if (name != null && name != dev.NickName)
                {
                    renamed.Add(dev);
                }
            }

            // Drops every device whose serial is absent from details, so an empty array removes
            // them all.
            removed = mDevices.Where(d => !details.Any(j => (string)j["serial"] == d.SerialNumber)).ToList();
            removed.ForEach(d => mDevices.Remove(d));
        }

        added.ForEach(d => OnAirDeviceAdded?.Invoke(d));
        removed.ForEach(d => OnAirDeviceRemoved?.Invoke(d));
        // Renames are reported through the shared socket rather than a manager event.
        renamed.ForEach(mSocket.RaiseDeviceStatusChanges);
    }

    public void ClearDevices()
    {
        lock (mDevices) mDevices.Clear();
        OnClearDevice?.Invoke();
    }

    public IEnumerator<AirDevice> GetEnumerator()
    {
        return GetDevices().GetEnumerator();
    }

    IEnumerator IEnumerable.GetEnumerator()
    {
        return GetEnumerator();
    }
}
