// Stand-in for the browser fork's BrowserTabUserControl (fork name quameVik_CefSharp.WinForms): a
// UserControl holding one ChromiumWebBrowser, passing on its events, with no toolbar of its own (so
// GoBackButtonClick and RefreshButtonClick never come). A start address is loaded when the control
// is first shown, after its handlers are attached.
using System;
using System.Windows.Forms;

namespace quameVik_CefSharp.WinForms
{
	public class BrowserTabUserControl : UserControl
	{
		private readonly ChromiumWebBrowser mBrowser = new ChromiumWebBrowser();

		private string mStartUrl;

		public event EventHandler<WebNavigatingEventArgs> BrowserNavigating;

		public event EventHandler<WebNavigatingEventArgs> NavigatingHandler;

		public event EventHandler<WebNavigatedEventArgs> BrowserNavigated;

		public event EventHandler<WebNavigatedEventArgs> DocumentCompleted;

		public event EventHandler<LoadErrorEventArgs> BrowserLoadError;

		public event EventHandler<LoadErrorEventArgs> LoadError;

		public event EventHandler<LoadingStateChangedEventArgs> LoadingStateChanged;

		public event EventHandler<string> NewMessage;

		public event EventHandler Shown;

		public event EventHandler GoBackButtonClick;

		public event EventHandler RefreshButtonClick;

		public BrowserTabUserControl()
		{
			mBrowser.Dock = DockStyle.Fill;
			Controls.Add(mBrowser);
			mBrowser.Navigating += (s, e) => { BrowserNavigating?.Invoke(this, e); NavigatingHandler?.Invoke(this, e); };
			mBrowser.Navigated += (s, e) => { BrowserNavigated?.Invoke(this, e); DocumentCompleted?.Invoke(this, e); };
			mBrowser.LoadError += (s, e) => { BrowserLoadError?.Invoke(this, e); LoadError?.Invoke(this, e); };
			mBrowser.LoadingStateChanged += (s, e) => LoadingStateChanged?.Invoke(this, e);
			mBrowser.OnWebSocketMessage += (s, e) => NewMessage?.Invoke(this, e);
		}

		public BrowserTabUserControl(string url) : this()
		{
			mStartUrl = url;
		}

		public bool IsMultiTabs { get; set; }

		public bool WebUseParams { get; set; }

		public bool IsBrowserInitialized
		{
			get
			{
				return true;
			}
		}

		public string AddressBarUrl
		{
			get
			{
				return mBrowser.Address ?? string.Empty;
			}
		}

		public bool CanGoBack
		{
			get
			{
				return mBrowser.CanGoBack;
			}
		}

		public bool CanGoForward
		{
			get
			{
				return mBrowser.CanGoForward;
			}
		}

		public ChromiumWebBrowser WebBrowser
		{
			get
			{
				return mBrowser;
			}
		}

		public ChromiumWebBrowser cefPanel
		{
			get
			{
				return mBrowser;
			}
		}

		public ChromiumWebBrowser GetMainBrowser()
		{
			return mBrowser;
		}

		/// <summary>
		/// The browser is made with the control, so there is nothing left to set up.
		/// </summary>
		public void Init()
		{
		}

		public void Navigate(string url)
		{
			mBrowser.Load(url);
		}

		/// <summary>
		/// Loads the address; the stand-in sends no request, so there is nothing to post.
		/// </summary>
		public void NavigateWithPost(string url)
		{
			mBrowser.Load(url);
		}

		public void Reload()
		{
			mBrowser.Reload();
		}

		public void RefreshWeb()
		{
			mBrowser.Reload();
		}

		public void GoBack()
		{
			mBrowser.GoBack();
		}

		public void GoForward()
		{
			mBrowser.GoForward();
		}

		/// <summary>
		/// Shows the selected tab's browser; there is one tab, always shown.
		/// </summary>
		public void tabControl_TabIndexChanged(object sender, EventArgs e)
		{
		}

		protected override void OnLoad(EventArgs e)
		{
			base.OnLoad(e);
			Shown?.Invoke(this, EventArgs.Empty);
			if (mStartUrl != null)
			{
				mBrowser.Load(mStartUrl);
				mStartUrl = null;
			}
		}
	}
}
