using System;
using System.IO;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A browser that opens pages by their address under baseUri (GoAddress), raises FocusGain when
    /// it takes the focus, and NavigateError when a page cannot be had: a handler that sets Returned
    /// sends it to the URL it leaves in the arguments instead.
    /// </summary>
    public class tbWebBrowserEx : tbWebBrowser
    {
        private string mGoAddress;

        public event Action FocusGain;

        public event EventHandler<WebBrowserNavigateErrorEventArgs> NavigateError;

        /// <summary>The address GoAddress is read against; the program's folder when not set.</summary>
        public string baseUri { get; set; }

        public string GoAddress
        {
            get { return mGoAddress; }
            set
            {
                mGoAddress = value;
                string root = string.IsNullOrEmpty(baseUri) ? AppDomain.CurrentDomain.BaseDirectory : baseUri;
                if (!root.EndsWith("/") && !root.EndsWith("\\")) root += "/";
                this.Navigate(new Uri(new Uri(root), value));
            }
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            Action handler = FocusGain;
            if (handler != null) handler();
        }

        /// <summary>A page on this machine that is not there is refused and reported as a navigation error.</summary>
        protected override void OnNavigating(WebBrowserNavigatingEventArgs e)
        {
            base.OnNavigating(e);
            if (e.Cancel || e.Url == null || !e.Url.IsFile || File.Exists(e.Url.LocalPath)) return;
            e.Cancel = true;
            WebBrowserNavigateErrorEventArgs args = new WebBrowserNavigateErrorEventArgs(e.Url.ToString());
            EventHandler<WebBrowserNavigateErrorEventArgs> handler = NavigateError;
            if (handler != null) handler(this, args);
            if (args.Returned && !string.IsNullOrEmpty(args.URL)) this.Navigate(args.URL);
        }
    }
}
