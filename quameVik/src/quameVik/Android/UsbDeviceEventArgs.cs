/*
 * UsbDeviceDetector raises this when a phone's listing or state changes; DeviceId is null without
 * a phone.
 */
using System;

namespace quameVik.Android;

public class UsbDeviceEventArgs : EventArgs
{
    public UsbDevice UsbDevice { get; set; }

    public string DeviceId => UsbDevice?.DeviceID;
}
