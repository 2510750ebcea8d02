namespace quameVik.CoreFoundation
{
    /// <summary>
    /// How a device is connected.
    /// </summary>
    public enum ConnectionType
    {
        USB,
        WiFi
    }
}
