/*
 * UsbDeviceDetector raises this with StartInstall when adb lists a phone offline or not at all.
 */
using System;

namespace quameVik.Android;

public class UsbDriverEventArgs : EventArgs
{
    public string UsbDeviceId { get; set; }

    public UsbDriverOperationType DriverOperationAction { get; set; }
}

public enum UsbDriverOperationType
{
    StartInstall,
    FinishInstall
}
