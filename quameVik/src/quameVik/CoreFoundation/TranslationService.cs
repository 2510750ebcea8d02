using System;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Another name for LanguageInterface: the text for a value, keyed by the value's name.
    /// </summary>
    public static class TranslationService
    {
        public static string Translate(object value)
        {
            return LanguageInterface.GetInstance().GetString(Convert.ToString(value));
        }
    }
}
