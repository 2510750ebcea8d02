using System;

namespace quameVik.Components
{
    /// <summary>A page that could not be opened: URL is its address; a handler that sets Returned has the browser go to URL instead.</summary>
    public class WebBrowserNavigateErrorEventArgs : EventArgs
    {
        public WebBrowserNavigateErrorEventArgs(string url)
        {
            this.URL = url;
        }

        public string URL { get; set; }

        public bool Returned { get; set; }
    }
}
