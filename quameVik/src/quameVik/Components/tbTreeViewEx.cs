using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// The folder tree of the phone's file pages: a tree view drawn without flicker.
    /// </summary>
    public class tbTreeViewEx : TreeView
    {
        public tbTreeViewEx()
        {
            DoubleBuffered = true;
        }
    }
}
