/*
 * Short helpers that write Info and Error lines through Logger.
 */
using quameVik.Android;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Another name for Logger.
    /// </summary>
    public static class LoggingService
    {
        public static void Info(string text)
        {
            Logger.WriteLine(LogType.Info, text);
        }

        /// <summary>
        /// The tag is joined to the text with no separator, so "Net" and "ok" are logged as
        /// "Netok".
        /// </summary>
        public static void LogInfo(string tag, string text)
        {
            Logger.WriteLine(LogType.Info, tag + text);
        }

        public static void Error(string text)
        {
            Logger.WriteLine(LogType.Error, text);
        }
    }
}
