using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>A node of the program's folder trees.</summary>
    public class tbTreeNode : TreeNode
    {
    }
}
