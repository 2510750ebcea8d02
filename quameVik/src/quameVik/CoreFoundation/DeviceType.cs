namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The kind of device a connection event is about.
    /// </summary>
    public enum DeviceType
    {
        Android,
        iPhone
    }
}
