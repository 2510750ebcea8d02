namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Another name for LanguageInterface.
    /// </summary>
    public static class TextManager
    {
        public static LanguageInterface Instance
        {
            get { return LanguageInterface.GetInstance(); }
        }
    }
}
