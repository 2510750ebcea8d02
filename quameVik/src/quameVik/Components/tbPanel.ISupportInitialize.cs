using System.ComponentModel;

namespace quameVik.Components
{
    /// <summary>
    /// The designer brackets its settings with BeginInit/EndInit; the panel applies each setting at once.
    /// </summary>
    public partial class tbPanel : ISupportInitialize
    {
        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }
    }
}
