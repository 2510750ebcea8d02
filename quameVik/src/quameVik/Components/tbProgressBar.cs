using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// The progress bar of the transfer lists (the type of their "progress" column).
    /// </summary>
    public class tbProgressBar : ProgressBar
    {
    }
}
