namespace quameVik.Android
{
    /// <summary>The kind of the media files dropped on a node of the file tree (MediaEventArgs).</summary>
    public enum MediaType
    {
        Music,
        Video,
        Picture
    }
}
