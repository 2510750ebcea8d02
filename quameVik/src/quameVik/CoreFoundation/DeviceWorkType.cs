namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The kind of a phone's data a page works on.
    /// </summary>
    public enum DeviceWorkType
    {
        FileAndPhoto
    }
}
