using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace quameVik.Components
{
    public delegate void WebBrowserNewMessageHandler(tbWebBrowser sender, string message);

    /// <summary>
    /// The program's browser. A page talks to the program by calling window.external.NewMessage(text),
    /// which raises NewMessage with that text.
    /// </summary>
    public partial class tbWebBrowser : WebBrowser
    {
        public event WebBrowserNewMessageHandler NewMessage;

        public tbWebBrowser()
        {
            this.ObjectForScripting = new ScriptBridge(this);
            this.IsWebBrowserContextMenuEnabled = false;
        }

        /// <summary>app: the program's shell, unused here.</summary>
        public tbWebBrowser(object app) : this()
        {
        }

        protected virtual void OnNewMessage(string message)
        {
            WebBrowserNewMessageHandler handler = NewMessage;
            if (handler != null) handler(this, message);
        }

        [ComVisible(true)]
        public class ScriptBridge
        {
            private readonly tbWebBrowser mOwner;

            internal ScriptBridge(tbWebBrowser owner)
            {
                mOwner = owner;
            }

            public void NewMessage(string message)
            {
                mOwner.OnNewMessage(message);
            }
        }
    }
}
