using System;

namespace quameVik.Android;

/// <summary>
/// A phone on USB that must have USB debugging turned on before adb can use it.
/// </summary>
public class AndroidUsbEventArgs : EventArgs
{
    public string DeviceId { get; set; }
}
