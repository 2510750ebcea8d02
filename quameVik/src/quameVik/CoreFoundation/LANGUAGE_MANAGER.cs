namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Another name for LanguageInterface.
    /// </summary>
    public static class LANGUAGE_MANAGER
    {
        public static string GetValue(string key)
        {
            return LanguageInterface.GetInstance().GetString(key);
        }
    }
}
