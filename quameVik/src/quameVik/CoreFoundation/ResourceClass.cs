namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The kind of file a transfer carries, as the transfer list colours it.
    /// </summary>
    public enum ResourceClass
    {
        Terminal,
        Music,
        Picture,
        Video,
        eBook,
        Backup,
        Ringtone,
        Wallpaper
    }
}
