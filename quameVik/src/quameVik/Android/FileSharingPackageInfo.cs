namespace quameVik.Android
{
    /// <summary>
    /// The app whose shared documents a file page shows (FileFormType.FileSharing).
    /// </summary>
    public class FileSharingPackageInfo
    {
    }
}
