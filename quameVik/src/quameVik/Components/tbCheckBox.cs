using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A check box whose text colour and image follow its Style for normal, hover and pressed,
    /// and DisabledColor when disabled.
    /// </summary>
    public class tbCheckBox : CheckBox
    {
        private Color mForeColor;

        public bool ShowFocusRect { get; set; }
        public ContentAlignment TextAlignStyle { get { return TextAlign; } set { TextAlign = value; } }
        public Color DisabledColor { get; set; }

        [System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)]
        public tbStyle Style { get; } = new tbStyle();

        private void ShowState(int state)
        {
            if (mForeColor.IsEmpty) mForeColor = ForeColor;
            ForeColor = state == tbPaint.Disabled ? tbPaint.Pick(mForeColor, DisabledColor) : Style.ForeColorFor(state, Focused, mForeColor);
            Image img = Style.ImageFor(state, Focused);
            if (img != null) { Image = img; ImageAlign = Style.ImageAlign; }
            if (!string.IsNullOrEmpty(Style.Text)) Text = Style.Text;
            if (Style.Cursor != null) Cursor = Style.Cursor;
        }

        protected override void OnCreateControl() { base.OnCreateControl(); ShowState(Enabled ? tbPaint.Normal : tbPaint.Disabled); }

        protected override void OnMouseEnter(System.EventArgs e) { base.OnMouseEnter(e); ShowState(tbPaint.Hover); }

        protected override void OnMouseLeave(System.EventArgs e) { base.OnMouseLeave(e); ShowState(tbPaint.Normal); }

        protected override void OnMouseDown(MouseEventArgs e) { base.OnMouseDown(e); ShowState(tbPaint.Pressed); }

        protected override void OnMouseUp(MouseEventArgs e) { base.OnMouseUp(e); ShowState(tbPaint.Hover); }

        protected override void OnEnabledChanged(System.EventArgs e) { base.OnEnabledChanged(e); ShowState(Enabled ? tbPaint.Normal : tbPaint.Disabled); }
    }
}
