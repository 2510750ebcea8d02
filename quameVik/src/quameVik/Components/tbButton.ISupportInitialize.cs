using System.ComponentModel;

namespace quameVik.Components
{
    /// <summary>
    /// The designer brackets its settings with BeginInit/EndInit; the button applies each setting at once.
    /// </summary>
    public partial class tbButton : ISupportInitialize
    {
        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }
    }
}
