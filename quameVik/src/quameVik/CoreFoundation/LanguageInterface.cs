using System;
using System.Collections.Generic;
using System.IO;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The texts of the chosen language (Folder.LangName, else "en"), read from the file
    /// Language\&lt;name&gt;.ini beside the program: one "key=value" a line, lines starting with
    /// ';' or '[' skipped. A key the file lacks gives the key itself.
    /// </summary>
    public partial class LanguageInterface
    {
        private static readonly object m_Lock = new object();
        private static LanguageInterface m_Instance;

        private readonly string m_LangName;
        private readonly Dictionary<string, string> m_Texts = new Dictionary<string, string>();

        private LanguageInterface(string langName)
        {
            m_LangName = langName;
            string file = Path.Combine(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Language"), langName + ".ini");
            if (!File.Exists(file))
            {
                return;
            }
            foreach (string line in File.ReadAllLines(file))
            {
                int index = line.IndexOf('=');
                if (index <= 0 || line.StartsWith(";") || line.StartsWith("["))
                {
                    continue;
                }
                m_Texts[line.Substring(0, index).Trim()] = line.Substring(index + 1).Trim().Replace(@"\n", Environment.NewLine);
            }
        }

        /// <summary>
        /// The one instance; it is made again when Folder.LangName has changed.
        /// </summary>
        public static LanguageInterface GetInstance()
        {
            string langName = string.IsNullOrEmpty(Folder.LangName) ? "en" : Folder.LangName;
            lock (m_Lock)
            {
                if (m_Instance == null || m_Instance.m_LangName != langName)
                {
                    m_Instance = new LanguageInterface(langName);
                }
                return m_Instance;
            }
        }

        public static LanguageInterface Instance()
        {
            return GetInstance();
        }

        public string GetString(string key)
        {
            string text;
            return key != null && m_Texts.TryGetValue(key, out text) ? text : key;
        }

        public string this[string key]
        {
            get { return GetString(key); }
        }

        public string GetWord(string key)
        {
            return GetString(key);
        }

        public string GetValue(string key)
        {
            return GetString(key);
        }

        public string APP_TEXT(string key)
        {
            return GetString(key);
        }

        /// <summary>
        /// The chosen language's name in lower case, such as "en" or "zh-cn".
        /// </summary>
        public string InternationalLanguage
        {
            get { return m_LangName.ToLowerInvariant(); }
        }

        public string USBStep1Hint1
        {
            get { return GetString("USBStep1Hint1"); }
        }

        public string USBDebugDescription
        {
            get { return GetString("USBDebugDescription"); }
        }

        public string USBConnecting
        {
            get { return GetString("USBConnecting"); }
        }

        public string USBConnectFailedHint2
        {
            get { return GetString("USBConnectFailedHint2"); }
        }

        public string USBAdbConnectFailure
        {
            get { return GetString("USBAdbConnectFailure"); }
        }
    }
}
