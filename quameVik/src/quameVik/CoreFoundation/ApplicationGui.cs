namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Another name for LanguageInterface.
    /// </summary>
    public static partial class ApplicationGui
    {
        public static string GetLanauageResource(string key)
        {
            return LanguageInterface.GetInstance().GetString(key);
        }
    }
}
