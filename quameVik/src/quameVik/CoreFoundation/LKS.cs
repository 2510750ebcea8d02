namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Keys of the language file.
    /// </summary>
    public static class LKS
    {
        public const string Games_title = "Games_title";
        public const string Help_error_pic_title = "Help_error_pic_title";
    }
}
