namespace quameVik.CoreFoundation
{
    /// <summary>
    /// How far loading a device's data has got.
    /// </summary>
    public enum DeviceStatus
    {
        Loading,
        LoadComplate,
        LoadFail
    }
}
