using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Linq;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A panel that paints a fill (plain, rounded or a top-to-bottom gradient), a picture placed as
    /// SizeMode says, and its borders (all round or per side), and can drag its form.
    /// </summary>
    public partial class tbPanel : Panel
    {
        public enum tbSizeMode
        {
            None,
            Fill,
            FixedHeight,
            Zoom
        }

        private bool mHover;
        private Point mDragStart;

        public tbPanel()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        public Color FillColor { get; set; }
        public Color BGColor { get; set; }
        public Color BGColor2 { get; set; }
        public Color BackColor_MouseOver { get; set; }
        public bool SolidColor { get; set; }
        public bool Flat { get; set; }
        public bool ShowLine { get; set; }
        public bool ShowBorder { get; set; }
        public Color BorderColor { get; set; }
        public Color BorderColorDisabled { get; set; }
        public int BorderWidth { get; set; } = 1;
        public int Radius { get; set; }
        public int XRadius { get; set; }
        public int YRadius { get; set; }
        public float BorderRadius { get; set; }
        public bool ShowTopBorder { get; set; }
        public bool ShowBottomBorder { get; set; }
        public bool ShowLeftBorder { get; set; }
        public bool ShowRightBorder { get; set; }
        public Color TopBorderColor { get; set; }
        public Color BottomBorderColor { get; set; }
        public Color LeftBorderColor { get; set; }
        public Color RightBorderColor { get; set; }
        private Image mImage;
        public Image Image { get { return mImage; } set { mImage = value; Invalidate(); } }
        public int Image_Alpha { get; set; } = 255;
        public tbSizeMode SizeMode { get; set; }
        public int tbImageLeft { get; set; }
        public int tbImageTop { get; set; }
        public bool AllowDragging { get; set; }
        public bool AltSuspendLayoutOnSizeChanged { get; set; }
        public AutoScaleMode AutoScaleMode { get; set; }

        /// <summary>The text typed into the text boxes on the panel, in their order.</summary>
        public string TextValue => string.Concat(Controls.OfType<TextBoxBase>().OrderBy(c => c.TabIndex).Select(c => c.Text));

        /// <summary>The panel's size scaled by the two ratios.</summary>
        public Size CalcNewSize(double widthRatio, double heightRatio)
        {
            return new Size((int)(Width * widthRatio), (int)(Height * heightRatio));
        }

        private int CornerRadius => Radius > 0 ? Radius : XRadius > 0 ? XRadius : (int)BorderRadius;

        protected override void OnPaintBackground(PaintEventArgs e)
        {
            base.OnPaintBackground(e);
            Graphics g = e.Graphics;
            Rectangle r = ClientRectangle;
            if (!BGColor.IsEmpty && r.Height > 0)
                using (var b = new LinearGradientBrush(r, BGColor, tbPaint.Pick(BGColor, BGColor2), LinearGradientMode.Vertical))
                    g.FillRectangle(b, r);
            tbPaint.Fill(g, r, mHover ? tbPaint.Pick(FillColor, BackColor_MouseOver) : FillColor, CornerRadius);
            if (Image == null) return;
            using (var attr = new ImageAttributes())
            {
                attr.SetColorMatrix(new ColorMatrix { Matrix33 = Image_Alpha / 255f });
                g.DrawImage(Image, ImageBounds, 0, 0, Image.Width, Image.Height, GraphicsUnit.Pixel, attr);
            }
        }

        /// <summary>Where the picture is drawn, as SizeMode says; Zoom: as large as the panel takes it, its proportions kept, centred.</summary>
        public Rectangle ImageBounds
        {
            get
            {
                Rectangle r = ClientRectangle;
                if (Image == null) return Rectangle.Empty;
                if (SizeMode == tbSizeMode.Fill) return r;
                if (SizeMode == tbSizeMode.FixedHeight) return new Rectangle(tbImageLeft, 0, Image.Width * r.Height / System.Math.Max(1, Image.Height), r.Height);
                if (SizeMode != tbSizeMode.Zoom) return new Rectangle(new Point(tbImageLeft, tbImageTop), Image.Size);
                float k = System.Math.Min((float)r.Width / Image.Width, (float)r.Height / Image.Height);
                Size s = new Size((int)(Image.Width * k), (int)(Image.Height * k));
                return new Rectangle((r.Width - s.Width) / 2, (r.Height - s.Height) / 2, s.Width, s.Height);
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            Rectangle r = ClientRectangle;
            Color border = Enabled ? BorderColor : tbPaint.Pick(BorderColor, BorderColorDisabled);
            if (ShowBorder) tbPaint.Border(g, r, border, BorderWidth, CornerRadius);
            Side(g, ShowTopBorder, TopBorderColor, border, 0, 0, r.Width, 0);
            Side(g, ShowBottomBorder, BottomBorderColor, border, 0, r.Height - 1, r.Width, r.Height - 1);
            Side(g, ShowLeftBorder, LeftBorderColor, border, 0, 0, 0, r.Height);
            Side(g, ShowRightBorder, RightBorderColor, border, r.Width - 1, 0, r.Width - 1, r.Height);
            base.OnPaint(e);
        }

        private void Side(Graphics g, bool show, Color color, Color fallback, int x1, int y1, int x2, int y2)
        {
            if (!show) return;
            using (var pen = new Pen(tbPaint.Pick(fallback, color), BorderWidth)) g.DrawLine(pen, x1, y1, x2, y2);
        }

        protected override void OnMouseEnter(System.EventArgs e) { base.OnMouseEnter(e); mHover = true; if (!BackColor_MouseOver.IsEmpty) Invalidate(); }

        protected override void OnMouseLeave(System.EventArgs e) { base.OnMouseLeave(e); mHover = false; if (!BackColor_MouseOver.IsEmpty) Invalidate(); }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            mDragStart = e.Location;
        }

        /// <summary>With AllowDragging, dragging the panel with the left button moves its form.</summary>
        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            Form form = FindForm();
            if (AllowDragging && e.Button == MouseButtons.Left && form != null)
                form.Location = new Point(form.Left + e.X - mDragStart.X, form.Top + e.Y - mDragStart.Y);
        }
    }
}
