using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>The components' link label.</summary>
    public class tbLink : LinkLabel
    {
    }
}
