namespace quameVik.CoreFoundation
{
    public static partial class AppConfig
    {
        /// <summary>Whether this is the international edition: its pages speak English (Language/en.ini).</summary>
        public static bool IsIntlVersion
        {
            get { return true; }
        }

        /// <summary>Whether this is a build made for a partner under its own name: it is not.</summary>
        public static bool IsOem
        {
            get { return false; }
        }
    }
}
