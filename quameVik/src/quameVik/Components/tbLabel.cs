using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A label that paints its picture (with Image_Alpha) and its text in TextColor, Style.ForeColor
    /// or, when disabled, TextColorDisabled; wraps when IsTextWrap and keeps RightSpacing free.
    /// Clicking it focuses the text box it is bound to.
    /// </summary>
    public partial class tbLabel : Label
    {
        public tbLabel()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.OptimizedDoubleBuffer, true);
        }

        public ContentAlignment TextAlignStyle { get { return TextAlign; } set { TextAlign = value; } }
        public ContentAlignment TextAlignment { get { return TextAlign; } set { TextAlign = value; } }
        public Color TextColor { get { return ForeColor; } set { ForeColor = value; } }
        public Color TextColorDisabled { get; set; }
        public bool IsTextWrap { get; set; }
        public int RightSpacing { get; set; }
        public int Image_Alpha { get; set; } = 255;
        public Brush AnchorBrush { get; set; }
        public Control BindToTextBox { get; set; }
        public object SuperFineControlTag { get; set; }
        public object SuperMiniControlTag { get; set; }
        public object SuperMini2ControlTag { get; set; }
        public object SuperTinyControlTag { get; set; }

        [System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)]
        public tbStyle Style { get; } = new tbStyle();

        protected override void OnPaint(PaintEventArgs e)
        {
            Rectangle r = new Rectangle(Padding.Left, Padding.Top, Width - Padding.Horizontal - RightSpacing, Height - Padding.Vertical);
            if (Image != null)
                using (var attr = new ImageAttributes())
                {
                    attr.SetColorMatrix(new ColorMatrix { Matrix33 = Image_Alpha / 255f });
                    e.Graphics.DrawImage(Image, tbPaint.Align(Image.Size, r, ImageAlign), 0, 0, Image.Width, Image.Height, GraphicsUnit.Pixel, attr);
                }
            Color color = Enabled ? Style.ForeColorFor(tbPaint.Normal, false, ForeColor) : tbPaint.Pick(SystemColors.GrayText, TextColorDisabled);
            tbPaint.Text(e.Graphics, Text, Font, color, r, TextAlign, AutoEllipsis, IsTextWrap);
        }

        protected override void OnClick(System.EventArgs e)
        {
            base.OnClick(e);
            BindToTextBox?.Focus();
        }
    }
}
