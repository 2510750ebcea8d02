using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Linq;
using System.Threading;

namespace quameVik.Android;

/// <summary>
/// Finds the phones on USB by running `adb devices -l` (AirSetting.AdbPath) every two seconds.
/// </summary>
public class UsbDeviceDetector
{
    private static readonly UsbDeviceDetector mInstance = new UsbDeviceDetector();
    private readonly Timer mTimer;

    public event EventHandler<UsbDeviceEventArgs> OnUsbChanged;
    public event EventHandler<UsbDeviceEventArgs> OnUsbStateChanged;
    public event EventHandler<UsbDriverEventArgs> OnDoDriverDownloadInstall;
    public event EventHandler<AndroidUsbEventArgs> OnAndroidDeviceNeedEnableUsbDebug;

    private UsbDeviceDetector()
    {
        mTimer = new Timer(_ => Detect());
    }

    public static UsbDeviceDetector GetInstance()
    {
        return mInstance;
    }

    public Dictionary<string, UsbDevice> AdbDevices { get; } = new Dictionary<string, UsbDevice>();

    /// <summary>
    /// Setting it starts or stops the detection.
    /// </summary>
    public bool IsTimingEnabled
    {
        get => mIsTimingEnabled;
        set
        {
            mIsTimingEnabled = value;
            mTimer.Change(value ? 0 : Timeout.Infinite, 2000);
        }
    }

    private bool mIsTimingEnabled;

    public void ResumeUsbWorkThread()
    {
        IsTimingEnabled = true;
    }

    public bool ContainsDevice(string id)
    {
        lock (AdbDevices) return AdbDevices.ContainsKey(id);
    }

    public UsbDevice GetUsbDevice(string id)
    {
        lock (AdbDevices) return AdbDevices.TryGetValue(id, out UsbDevice dev) ? dev : null;
    }

    /// <summary>
    /// USBDebugging (the page asks to connect a phone with USB debugging on) starts its connection.
    /// </summary>
    public void SetStateWithDeviceID(string id, AndroidDeviceState state, Action<UsbDevice> callback)
    {
        UsbDevice dev = GetUsbDevice(id);
        if (dev != null)
        {
            callback?.Invoke(dev);
            SetState(dev, state != AndroidDeviceState.USBDebugging ? state : dev.IsAirDevice ? AndroidDeviceState.AirConnection : AndroidDeviceState.RegularConnection);
        }
    }

    /// <summary>
    /// Connects a listed phone (through the account when it is one of its phones); false when
    /// adb does not list it, so its driver is missing. A phone already connecting goes on.
    /// </summary>
    public bool ResetStateWithDeviceID(string id, bool blnHasAirDevice, AirDevice device)
    {
        UsbDevice dev = GetUsbDevice(id);
        if (dev == null || dev.IsOffline)
        {
            OnDoDriverDownloadInstall?.Invoke(this, new UsbDriverEventArgs { UsbDeviceId = id, DriverOperationAction = UsbDriverOperationType.StartInstall });
            return false;
        }

        if (!dev.IsConnecting)
        {
            SetState(dev, blnHasAirDevice || device != null ? AndroidDeviceState.AirConnection : AndroidDeviceState.RegularConnection);
        }

        return true;
    }

    /// <summary>
    /// Tells the new state; a phone that starts connecting is then asked whether it answers.
    /// </summary>
    private void SetState(UsbDevice dev, AndroidDeviceState state)
    {
        dev.State = state;
        OnUsbStateChanged?.Invoke(this, new UsbDeviceEventArgs { UsbDevice = dev });
        if (dev.IsConnecting)
        {
            new Thread(() => Answer(dev)) { IsBackground = true }.Start();
        }
    }

    /// <summary>
    /// The phone's app answers over the connection: AirOK; else the phone is back Online, to be asked again.
    /// </summary>
    private void Answer(UsbDevice dev)
    {
        AirDevice air = new AirDevice { SerialNumber = dev.DeviceID };
        air.AirSocket = new AirSocket(DesktopCachedData.Instance.AirSocket, air);
        bool answered = air.PingPhone(air);
        if (GetUsbDevice(dev.DeviceID) == dev)
        {
            SetState(dev, answered ? AndroidDeviceState.AirOK : AndroidDeviceState.Online);
        }
    }

    /// <summary>
    /// One run of adb: adds the new phones, drops the gone ones, and tells state changes.
    /// </summary>
    public void Detect()
    {
        List<string> lines;
        try
        {
            ProcessStartInfo psi = new ProcessStartInfo(AirSetting.AdbPath, "devices -l") { UseShellExecute = false, RedirectStandardOutput = true, CreateNoWindow = true };
            using Process p = Process.Start(psi);
            lines = p.StandardOutput.ReadToEnd().Split('\n').Skip(1).Where(l => l.Trim().Length > 0).ToList();
            p.WaitForExit();
        }
        catch (Exception ex) when (ex is System.ComponentModel.Win32Exception || ex is InvalidOperationException)
        {
            return;
        }

        List<string> seen = new List<string>();
        foreach (string line in lines)
        {
            string[] parts = line.Split(new[] { ' ', '\t' }, StringSplitOptions.RemoveEmptyEntries);
            AndroidDeviceState state = parts[1] == "device" ? AndroidDeviceState.Online : parts[1] == "offline" ? AndroidDeviceState.Offline : AndroidDeviceState.unauthorized;
            string model = parts.Skip(2).FirstOrDefault(p => p.StartsWith("model:"))?.Substring(6);
            seen.Add(parts[0]);
            UsbDevice dev = GetUsbDevice(parts[0]);
            if (dev == null)
            {
                dev = new UsbDevice { DeviceID = parts[0], ProductModel = model, State = state };
                dev.IsAirDevice = DesktopCachedData.Instance.AirSocket?.DeviceController.GetDevice(parts[0]) != null;
                lock (AdbDevices)
                {
                    if (AdbDevices.ContainsKey(dev.DeviceID))
                    {
                        continue; // a run beside this one added it
                    }

                    AdbDevices[dev.DeviceID] = dev;
                }

                OnUsbChanged?.Invoke(this, new UsbDeviceEventArgs { UsbDevice = dev });
                if (dev.IsUnauthorized)
                {
                    OnAndroidDeviceNeedEnableUsbDebug?.Invoke(this, new AndroidUsbEventArgs { DeviceId = dev.DeviceID });
                }
            }
            else if ((dev.IsOffline || dev.IsUnauthorized || dev.State == AndroidDeviceState.Online) && dev.State != state)
            {
                SetState(dev, state);
            }
        }

        List<UsbDevice> gones;
        lock (AdbDevices) gones = AdbDevices.Values.Where(d => !seen.Contains(d.DeviceID)).ToList();
        foreach (UsbDevice gone in gones)
        {
            lock (AdbDevices)
            {
                if (!AdbDevices.Remove(gone.DeviceID))
                {
                    continue; // a run beside this one dropped it
                }
            }

            gone.State = AndroidDeviceState.Disconnected;
            OnUsbChanged?.Invoke(this, new UsbDeviceEventArgs { UsbDevice = gone });
        }
    }
}
