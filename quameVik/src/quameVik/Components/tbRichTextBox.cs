using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A rich text box; InnerControl is the box itself, and MenuID_* name the items of its edit menu.
    /// </summary>
    public class tbRichTextBox : RichTextBox
    {
        public const string MenuID_Cut = "Cut";
        public const string MenuID_Copy = "Copy";
        public const string MenuID_Paste = "Paste";
        public const string MenuID_Undo = "Undo";

        public RichTextBox InnerControl => this;

        public Font TextBoxFont
        {
            get { return Font; }
            set { if (value != null) Font = value; }
        }
    }
}
