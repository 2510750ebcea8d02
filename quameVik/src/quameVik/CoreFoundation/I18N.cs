namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Another name for LanguageInterface.
    /// </summary>
    public static class I18N
    {
        public static string GetString(string key)
        {
            return LanguageInterface.GetInstance().GetString(key);
        }
    }
}
