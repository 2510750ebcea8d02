namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The kind of the media files a device function receives.
    /// </summary>
    public enum MediaKind
    {
        Music,
        Video,
        Picture
    }
}
