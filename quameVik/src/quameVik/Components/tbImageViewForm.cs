using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// The window in which the phone's file pages show a picture.
    /// </summary>
    public class tbImageViewForm : Form
    {
    }
}
