/*
 * Texts for the cloud download and backup messages. Each property looks up its own key in the
 * loaded language file, and a key the file lacks reads as the key's name.
 */
namespace quameVik.CoreFoundation
{
    public partial class LanguageInterface
    {
        public string DL_CLOUD_DOWNLOAD_HINT
        {
            get { return GetString("DL_CLOUD_DOWNLOAD_HINT"); }
        }

        public string AC_BACKUP_SUCCESS
        {
            get { return GetString("AC_BACKUP_SUCCESS"); }
        }

        public string AC_FAILED_HINT
        {
            get { return GetString("AC_FAILED_HINT"); }
        }

        public string AC_VIDEO_ICON_TEXT
        {
            get { return GetString("AC_VIDEO_ICON_TEXT"); }
        }
    }
}
