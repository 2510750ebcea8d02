using System;
using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A text box that raises Load once when it is first created, and keeps its border colour.
    /// </summary>
    public class tbTextBox : TextBox
    {
        public enum ReadOnlyType
        {
            NotReadOnly
        }

        public event EventHandler Load;

        public Color BorderColor { get; set; }
        public Color DeafultForeColor { get { return ForeColor; } set { ForeColor = value; } }

        /// <summary>Whether the box masks what is typed.</summary>
        public bool IsPasswordChar => PasswordChar != '\0' || UseSystemPasswordChar;

        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            Load?.Invoke(this, EventArgs.Empty);
        }
    }
}
