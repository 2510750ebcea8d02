using System.Windows.Forms;
using quameVik.Components;

namespace quameVik.CoreFoundation
{
    public static partial class ApplicationGui
    {
        /// <summary>
        /// Shows a tip on the desktop: the language text of the key (the key itself when the
        /// language has none).
        /// </summary>
        public static void HIDeskTipWindowInstance(string key)
        {
            string text = GetLanauageResource(key);
            tbMessageBox.Show(Application.ProductName, string.IsNullOrEmpty(text) ? key : text, MessageBoxButtons.OK);
        }
    }
}
