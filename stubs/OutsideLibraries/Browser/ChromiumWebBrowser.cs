// Stand-in for CefSharp's ChromiumWebBrowser (fork name quameVik_CefSharp.WinForms), built on Panel.
// A browser is a renderer, so it renders nothing and runs no script: it keeps its address, its
// history and the text of the document it loaded. It reads file: addresses from disk (a missing file
// is a load error, -6) and keeps other addresses without fetching them, raising the browser's
// events in the order a browser does. The frame and the host are the browser itself.
using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;

namespace quameVik_CefSharp.WinForms
{
	public class ChromiumWebBrowser : Panel
	{
		private readonly List<string> mHistory = new List<string>();

		private int mIndex = -1;

		public event EventHandler<WebNavigatingEventArgs> Navigating;

		public event EventHandler<WebNavigatedEventArgs> Navigated;

		public event EventHandler<LoadingStateChangedEventArgs> LoadingStateChanged;

		public event EventHandler<LoadErrorEventArgs> LoadError;

		/// <summary>
		/// Messages a page sends; no page runs here, so none come.
		/// </summary>
		public event EventHandler<string> OnWebSocketMessage;

		public string Address { get; private set; }

		public string DocumentText { get; private set; }

		public int WindowlessFrameRate { get; set; }

		public bool CanGoBack
		{
			get
			{
				return mIndex > 0;
			}
		}

		public bool CanGoForward
		{
			get
			{
				return mIndex < mHistory.Count - 1;
			}
		}

		public ChromiumWebBrowser BrowserRef
		{
			get
			{
				return this;
			}
		}

		public ChromiumWebBrowser GetMainFrame()
		{
			return this;
		}

		public ChromiumWebBrowser GetHost()
		{
			return this;
		}

		public void Load(string url)
		{
			mHistory.RemoveRange(mIndex + 1, mHistory.Count - mIndex - 1);
			mHistory.Add(url);
			mIndex++;
			Open(url);
		}

		public void GoBack()
		{
			if (CanGoBack)
			{
				Open(mHistory[--mIndex]);
			}
		}

		public void GoForward()
		{
			if (CanGoForward)
			{
				Open(mHistory[++mIndex]);
			}
		}

		public void Reload()
		{
			if (mIndex >= 0)
			{
				Open(mHistory[mIndex]);
			}
		}

		/// <summary>
		/// The scripts the program ran in the page, in order (no page runs them here).
		/// </summary>
		public List<string> ExecutedScripts { get; } = new List<string>();

		public void ExecuteJavaScriptAsync(string script)
		{
			ExecutedScripts.Add(script);
		}

		public void ExecuteScriptAsync(string script)
		{
		}

		public void ShowDevTools()
		{
		}

		public void DisplayProgress(int percent, WebBrowserProgressStyle style)
		{
		}

		public void CloseProgress()
		{
		}

		private void Open(string url)
		{
			Navigating?.Invoke(this, new WebNavigatingEventArgs(url));
			Address = url;
			DocumentText = null;
			LoadingStateChanged?.Invoke(this, new LoadingStateChangedEventArgs(true));
			Uri uri;
			if (Uri.TryCreate(url, UriKind.Absolute, out uri) && uri.IsFile)
			{
				if (File.Exists(uri.LocalPath))
				{
					DocumentText = File.ReadAllText(uri.LocalPath);
				}
				else
				{
					LoadError?.Invoke(this, new LoadErrorEventArgs(url, -6, "ERR_FILE_NOT_FOUND"));
				}
			}
			LoadingStateChanged?.Invoke(this, new LoadingStateChangedEventArgs(false));
			Navigated?.Invoke(this, new WebNavigatedEventArgs(url));
		}
	}
}
