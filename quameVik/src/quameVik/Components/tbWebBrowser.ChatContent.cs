using System.Net;
using System.Windows.Forms;
using quameVik.Android;

namespace quameVik.Components
{
    public partial class tbWebBrowser
    {
        /// <summary>Script put at the head of every page this browser loads.</summary>
        public string JsHead { get; set; }

        /// <summary>Loads the page of one call: its number and its kind, under JsHead.</summary>
        public void LoadChatContent(string phone, CallType callType)
        {
            this.DocumentText = "<html><head><script>" + JsHead + "</script></head><body><div id=\"content\" class=\"" +
                callType + "\">" + WebUtility.HtmlEncode(phone) + "</div></body></html>";
        }

        /// <summary>Scrolls the page to its end.</summary>
        public void SetIfreameScroll()
        {
            HtmlDocument doc = this.Document;
            if (doc != null && doc.Body != null)
                doc.Window.ScrollTo(0, doc.Body.ScrollRectangle.Height);
        }
    }
}
