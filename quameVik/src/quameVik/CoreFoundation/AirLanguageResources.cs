namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Another name for LanguageInterface.
    /// </summary>
    public static class AirLanguageResources
    {
        public static LanguageInterface GetInstance()
        {
            return LanguageInterface.GetInstance();
        }
    }
}
