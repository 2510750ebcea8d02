/*
 * Routes application log messages to an in-memory log table and, for the AirPlayerDesktop app, to
 * daily text files under UserProgamData\AirLog. The static constructor runs before first use of
 * the class. It checks that the user temp folder can be written, installs an NLog configuration
 * with asynchronous console and live.log file targets at Debug and above, and then sets
 * mCanDecrypt. Log turns each message into a JSON object and adds it to the AirLogDB singleton
 * under lockOfmVariable, but only while mCanDecrypt is true. Debug, Error and Fatal messages are
 * also appended to the dated files for AirPlayerDesktop.
 */
using System;
using System.Windows.Forms;
using System.Management;
using System.Net.NetworkInformation;
using System.Runtime;
using System.Web;
using System.IO;
using quameVik.CoreFoundation;
using NLog;
using NLog.Config;
using NLog.Targets;
using NLog.Targets.Wrappers;

namespace quameVik.Android
{
    public class AirLog
    {
        public static AirUser mUser = null;
        /// <summary>
        /// Set at the end of the static constructor; while it is false, Log adds nothing to the
        /// AirLogDB table at any level.
        /// </summary>
        public static bool mCanDecrypt = false;

        /// <summary>
        /// Serializes table writes made from this class; AirLogDB.AddRow also takes its own
        /// LockLog, so each row is added under both locks.
        /// </summary>
        private static object lockOfmVariable = new object();
        /// <summary>
        /// Resolves the AirLogDB singleton on every access instead of caching it in a field.
        /// </summary>
        private static AirLogDB mVariable_AirLogDB { get { return AirLogDB.GetInstance(); } }
        private static NLog.Logger mVariable_Logger = null;
        // 日志配置
        static AirLog()
        {
            // Opening the probe file for writing creates it, and the file is then deleted; this
            // checks that the temp folder is writable, and any failure, such as a missing folder,
            // is swallowed.
            string vDefaultPath_TempFile_NODecrypt = Path.Combine(Folder.UserTempDataPath, "AirLog.dll");
            try
            {
                FileStream vFileStream = File.OpenWrite(vDefaultPath_TempFile_NODecrypt);
                vFileStream.Close();
                if (File.Exists(vDefaultPath_TempFile_NODecrypt))
                {
                    File.Delete(vDefaultPath_TempFile_NODecrypt);
                }
            }
            catch (Exception) { }
            LoggingConfiguration vLoggingConfiguration = new LoggingConfiguration();
            ColoredConsoleTarget vConsoleTarget = new ColoredConsoleTarget();
            vLoggingConfiguration.AddTarget("console", vConsoleTarget);
            FileTarget vFileTarget = new FileTarget();
            vLoggingConfiguration.AddTarget("livelogfile", vFileTarget);
            vConsoleTarget.Layout = "${longdate}: ${message}";
            // The folder path ends in a backslash and the format string appends live.log to it, so
            // the file is <UserProgamData>\AirLog\live.log.
            vFileTarget.FileName = String.Format(@"{0}live.log", System.IO.Path.Combine(quameVik.CoreFoundation.Folder.UserProgamData, @"AirLog\"));
            vFileTarget.Layout = "${longdate}: ${message}";
            vFileTarget.ConcurrentWrites = true;
            // Keeps at most seven archived copies of live.log.
            vFileTarget.MaxArchiveFiles = 7;
            if (!mCanDecrypt)
            {
                vFileTarget.ArchiveAboveSize = 52428800L;//50MB
            }
            // Both targets are wrapped so that log calls queue their messages and return, and the
            // writes happen on a background thread.
            AsyncTargetWrapper vAsyncTargetWrapper_File = new AsyncTargetWrapper(vFileTarget);
            AsyncTargetWrapper vAsyncTargetWrapper_Console = new AsyncTargetWrapper(vConsoleTarget);
            // Each rule matches every logger name at Debug and above, so one message goes to both
            // the console and the file.
            LoggingRule vLoggingRule_Error = new LoggingRule("*", NLog.LogLevel.Debug, vAsyncTargetWrapper_Console);
            vLoggingConfiguration.LoggingRules.Add(vLoggingRule_Error);
            LoggingRule vLoggingRule_Debug = new LoggingRule("*", NLog.LogLevel.Debug, vAsyncTargetWrapper_File);
            vLoggingConfiguration.LoggingRules.Add(vLoggingRule_Debug);
            LogManager.Configuration = vLoggingConfiguration;
            // True when AirModelKeyDecrypt.dll is present in AirToolPath or Common.IsVshostMode()
            // returns true; this value decides whether Log writes to the table.
            mCanDecrypt = File.Exists(Path.Combine(Folder.AirToolPath, @"AirModelKeyDecrypt.dll")) || Common.IsVshostMode();
        }

        /// <summary>
        /// Returns today's error file path. AirPlayerDesktop uses
        /// AirLog\error.&lt;yyyyMMdd&gt;.log, and every other app uses the app-named default.
        /// DateTime.Today makes the name change at local midnight.
        /// </summary>
        public static string ExceptionLogOfToday
        {
            get
            {
                if (AppConfig.AppName == "AirPlayerDesktop")
                    return System.IO.Path.Combine(quameVik.CoreFoundation.Folder.UserProgamData, String.Format(@"AirLog\error.{0}.log", DateTime.Today.ToString("yyyyMMdd")));
                return DefaultExceptionLogOfToday;
            }
        }

        /// <summary>
        /// Same as ExceptionLogOfToday, but returns the info file: AirLog\info.&lt;yyyyMMdd&gt;.log
        /// for AirPlayerDesktop, otherwise the app-named default.
        /// </summary>
        public static string LogOfToday
        {
            get
            {
                if (AppConfig.AppName == "AirPlayerDesktop")
                    return System.IO.Path.Combine(quameVik.CoreFoundation.Folder.UserProgamData, String.Format(@"AirLog\info.{0}.log", DateTime.Today.ToString("yyyyMMdd")));
                return DefaultLogOfToday;
            }
        }

        /// <summary>
        /// For an app named X this is &lt;UserProgamData&gt;\AirLog\X.&lt;yyyyMMdd&gt;.error.log.
        /// </summary>
        public static string DefaultExceptionLogOfToday
        {
            get
            {
                return System.IO.Path.Combine(quameVik.CoreFoundation.Folder.UserProgamData, String.Format(@"AirLog\{0}.{1}.error.log", AppConfig.AppName, DateTime.Today.ToString("yyyyMMdd")));
            }
        }
        public static string DefaultLogOfToday
        {
            get
            {
                return System.IO.Path.Combine(quameVik.CoreFoundation.Folder.UserProgamData, String.Format(@"AirLog\{0}.{1}.info.log", AppConfig.AppName, DateTime.Today.ToString("yyyyMMdd")));
            }
        }

        /// <summary>
        /// Adds the serialized object to the table under the class lock, without the mCanDecrypt
        /// check that Log applies.
        /// </summary>
        static void AddLogRow(JsonObject logObject)
        {
            lock (lockOfmVariable)
            {
                mVariable_AirLogDB.AddRow(logObject.ToString());
            }
        }

        /// <summary>
        /// Shorthand that logs at Info under AirModelKey.Air2PC. The message reaches the table only
        /// when mCanDecrypt is true, and it never goes to a text file.
        /// </summary>
        public static void Log(string text)
        {
            AirLog.Log(AirModelKey.Air2PC, AirLogLevel.Info, text);
        }

        public static void Log(AirModelKey key, AirLogLevel level, string text)
        {
            // Each entry is a JSON object holding the level as text, the message and a local
            // timestamp with milliseconds.
            JsonObject vJsonObject_Log = new JsonObject();
            vJsonObject_Log.Put(AirLogKeyArrayEnum.LogLevel, TypeConvert.ObjectToString(level));
            vJsonObject_Log.Put(AirLogKeyArrayEnum.ErrorMsg, text);
            vJsonObject_Log.Put(AirLogKeyArrayEnum.LogDateTime, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss-fff"));

            // Warn, Trace and Info only feed the table, while Debug, Error and Fatal also append
            // one JSON line to a dated file for AirPlayerDesktop. Any other level value matches no
            // case and is dropped.
            switch (level)
            {
                case AirLogLevel.Warn:
                    if (mCanDecrypt)
                    {
                        lock (lockOfmVariable)
                        {
                            mVariable_AirLogDB.AddRow(vJsonObject_Log.ToString());
                        }
                    }
                    break;
                case AirLogLevel.Trace:
                    if (mCanDecrypt)
                    {
                        lock (lockOfmVariable)
                        {
                            mVariable_AirLogDB.AddRow(vJsonObject_Log.ToString());
                        }
                    }
                    break;
                case AirLogLevel.Info:
                    if (mCanDecrypt)
                    {
                        lock (lockOfmVariable)
                        {
                            mVariable_AirLogDB.AddRow(vJsonObject_Log.ToString());
                        }
                    }
                    break;
                case AirLogLevel.Debug:
                    if (AppConfig.AppName == "AirPlayerDesktop")
                    {
                        // AppendAllText creates the file if it is missing but not the AirLog
                        // folder, so that folder must already exist.
                        File.AppendAllText(AirLog.DefaultLogOfToday, vJsonObject_Log.ToString() + Environment.NewLine);
                    }
                    if (mCanDecrypt)
                    {
                        lock (lockOfmVariable)
                        {
                            mVariable_AirLogDB.AddRow(vJsonObject_Log.ToString());
                        }
                    }
                    break;
                case AirLogLevel.Error:
                    if (AppConfig.AppName == "AirPlayerDesktop")
                    {
                        // Error and Fatal share the same daily error file.
                        File.AppendAllText(AirLog.DefaultExceptionLogOfToday, vJsonObject_Log.ToString() + Environment.NewLine);
                    }
                    if (mCanDecrypt)
                    {
                        lock (lockOfmVariable)
                        {
                            mVariable_AirLogDB.AddRow(vJsonObject_Log.ToString());
                        }
                    }
                    break;
                case AirLogLevel.Fatal:
                    if (AppConfig.AppName == "AirPlayerDesktop")
                    {
                        File.AppendAllText(AirLog.DefaultExceptionLogOfToday, vJsonObject_Log.ToString() + Environment.NewLine);
                    }
                    if (mCanDecrypt)
                    {
                        lock (lockOfmVariable)
                        {
                            mVariable_AirLogDB.AddRow(vJsonObject_Log.ToString());
                        }
                    }
                    break;
                default:
                    break;
            }
        }
        /// <summary>
        /// Writes only for AirPlayerDesktop. It creates the AirLog folder if needed, then appends a
        /// block with the time, user id, device id and content, closed by a row of asterisks, to
        /// the default error file. It skips both the table and the mCanDecrypt check.
        /// </summary>
        public static void LogUnhandleException(string strUserID, string strDeviceID, string strContent)
        {
            if (AppConfig.AppName == "AirPlayerDesktop")
            {
                if (!Directory.Exists(Path.Combine(Folder.UserProgamData, @"AirLog")))
                    Directory.CreateDirectory(Path.Combine(Folder.UserProgamData, @"AirLog"));
                File.AppendAllText(AirLog.DefaultExceptionLogOfToday, String.Format("时间:{0}:\r\nUserId:{1}\r\nDeviceId:{2}\r\n错误:{3}\r\n*******************************************************************\r\n", DateTime.Now.ToString("yyyyMMdd hh:mm:ss"), strUserID, strDeviceID, strContent));
            }
        }

    }
}
