using System;
using quameVik.Android;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Writes a line to the program's log through NLog (its targets are set up by AirLog).
    /// </summary>
    public static class Logger
    {
        private static readonly NLog.Logger m_Logger = NLog.LogManager.GetLogger("quameVik");

        public static void WriteLine(LogType type, string text)
        {
            m_Logger.Log(NLog.LogLevel.FromString(type.ToString()), text);
        }

        public static void WriteLine(Exception ex)
        {
            m_Logger.Error(ex);
        }
    }
}
