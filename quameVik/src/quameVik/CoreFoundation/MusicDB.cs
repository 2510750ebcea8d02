namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The music library of a file page (held by frmAndroidFile; it reads nothing from it yet).
    /// </summary>
    public class MusicDB
    {
    }
}
