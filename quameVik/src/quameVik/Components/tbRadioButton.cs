using System;
using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A radio button that, when it has pictures, paints itself as a tab: the Style back image for
    /// its state (BackImage_Checked when checked), its checked or unchecked icon and its text
    /// (BindingText when set) moved by TextOffSet; without pictures it paints as a radio button.
    /// </summary>
    public class tbRadioButton : RadioButton
    {
        private int mState;

        public tbRadioButton()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.OptimizedDoubleBuffer, true);
        }

        public ImageState ImageState { get; set; } = ImageState.Normal;
        public CheckState CheckState { get { return Checked ? CheckState.Checked : CheckState.Unchecked; } set { Checked = value != CheckState.Unchecked; } }
        public ContentAlignment TextAlignStyle { get { return TextAlign; } set { TextAlign = value; } }
        public bool ShowFocusRect { get; set; }
        public Color TickBackColor { get; set; }
        public Color TbThemeColor { get; set; }
        public tbColorSchemes TbColorScheme { get; set; }
        public Image CheckedImage { get; set; }
        public Image UncheckedImage { get; set; }
        public Image UncheckImage { get; set; }
        public Image CheckedInitImage { get; set; }
        public Image UncheckedInitImage { get; set; }
        public Image ReadIconOnly { get; set; }
        public Image BindingImage { get; set; }
        public string BindingText { get; set; }
        public int TextOffSet { get; set; }
        public object Args { get; set; }
        public bool IsMainItem { get; set; }
        public Type[] ItemTypes { get; set; }
        private Size mDefaultSize;
        /// <summary>The size the button is laid out with; setting it sizes the button.</summary>
        public new Size DefaultSize { get { return mDefaultSize; } set { mDefaultSize = value; Size = value; } }

        [System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)]
        public tbStyle Style { get; } = new tbStyle();

        private Image Icon => Checked ? tbPaint.Pick(CheckedImage, CheckedInitImage, BindingImage) : tbPaint.Pick(UncheckedImage, UncheckImage, UncheckedInitImage, BindingImage);

        protected override void OnPaint(PaintEventArgs e)
        {
            Image back = Style.BackImageFor(mState, Checked);
            Image icon = Icon;
            if (back == null && icon == null) { base.OnPaint(e); return; }
            Graphics g = e.Graphics;
            Rectangle r = ClientRectangle;
            if (back != null) g.DrawImage(back, r);
            int x = 0;
            if (icon != null)
            {
                Rectangle ir = tbPaint.Align(icon.Size, r, string.IsNullOrEmpty(Text) && BindingText == null ? ContentAlignment.MiddleCenter : ImageAlign);
                g.DrawImage(icon, ir);
                x = ir.Right;
            }
            Color fore = Checked ? tbPaint.Pick(ForeColor, TbThemeColor) : Style.ForeColorFor(mState, Focused, ForeColor);
            var tr = new Rectangle(x + TextOffSet, 0, r.Width - x - TextOffSet, r.Height);
            tbPaint.Text(g, BindingText ?? Text, Font, Enabled ? fore : SystemColors.GrayText, tr, TextAlign);
            if (Focused && ShowFocusRect) ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(r, -2, -2));
        }

        private void SetState(int state)
        {
            mState = state;
            if (Style.Cursor != null) Cursor = Style.Cursor;
            Invalidate();
        }

        protected override void OnMouseEnter(EventArgs e) { base.OnMouseEnter(e); SetState(tbPaint.Hover); }

        protected override void OnMouseLeave(EventArgs e) { base.OnMouseLeave(e); SetState(tbPaint.Normal); }

        protected override void OnMouseDown(MouseEventArgs e) { base.OnMouseDown(e); SetState(tbPaint.Pressed); }

        protected override void OnMouseUp(MouseEventArgs e) { base.OnMouseUp(e); SetState(tbPaint.Hover); }
    }
}
