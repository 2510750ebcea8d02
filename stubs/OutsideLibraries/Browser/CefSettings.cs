// Stand-in for CefSharp's CefSettings (fork name quameVik_CefSharp): the settings are kept, nothing
// reads them.
using System.Collections.Generic;

namespace quameVik_CefSharp
{
	public class CefSettings
	{
		public string CachePath { get; set; }

		public string UserDataPath { get; set; }

		public bool PersistSessionCookies { get; set; }

		public bool PersistUserPreferences { get; set; }

		public string LocalesDirPath { get; set; }

		public string LogFile { get; set; }

		public Dictionary<string, string> CefCommandLineArgs { get; } = new Dictionary<string, string>();
	}
}
