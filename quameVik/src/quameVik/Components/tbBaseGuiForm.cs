using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// Base of the program's forms and pages. Subclasses override InitControls, SetInterface and
    /// BeforeFormShow (run once, in that order, as the form loads) and BeforeFormClose (run as the
    /// form closes; setting its argument to true keeps the form open). Without a system border it
    /// paints its own title bar (TitleHeight high, with a close button), moves by the title bar and
    /// resizes by SizableMargin.
    /// </summary>
    public partial class tbBaseGuiForm : Form
    {
        public enum tbSizeMode
        {
            None,
            Fill
        }

        private readonly Button mBtnClose = new Button();
        private float mTitleHeight;
        private Image mCloseButtonImage;
        private Point mCloseButtonLocation = new Point(-1, -1);
        private bool mShadow;
        private tbSizeMode mSizeMode;
        private Form mShadowForm;
        private Point mMouseDownPoint;
        private Rectangle mMouseDownBounds;
        private AnchorStyles mResizeEdges;

        public tbBaseGuiForm()
        {
            this.FormBorderStyle = FormBorderStyle.None;
            this.DoubleBuffered = true;
            // The forms' designers give them a transparent back colour.
            this.SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            mBtnClose.FlatStyle = FlatStyle.Flat;
            mBtnClose.FlatAppearance.BorderSize = 0;
            mBtnClose.Text = "×";
            mBtnClose.Size = new Size(30, 24);
            mBtnClose.TabStop = false;
            mBtnClose.Visible = false;
            mBtnClose.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            mBtnClose.Click += (s, e) => this.Close();
            this.Controls.Add(mBtnClose);
        }

        protected virtual void InitControls() { }

        protected virtual void SetInterface() { }

        protected virtual void BeforeFormShow() { }

        protected virtual void BeforeFormClose(ref bool pblnCancelClose) { }

        [DefaultValue(0f)]
        public float TitleHeight
        {
            get { return mTitleHeight; }
            set { mTitleHeight = value; LayoutCloseButton(); Invalidate(); }
        }

        [DefaultValue(HorizontalAlignment.Left)]
        public HorizontalAlignment TitleAlignMode { get; set; }

        public bool ShowIconOnTitleBar { get; set; } = true;

        public string TextIconResourceKey { get; set; }

        public Image CloseButtonImage
        {
            get { return mCloseButtonImage; }
            set { mCloseButtonImage = value; mBtnClose.Image = value; mBtnClose.Text = value == null ? "×" : ""; }
        }

        /// <summary>Where the close button sits; (-1, -1) puts it at the right end of the title bar.</summary>
        public Point CloseButtonLocation
        {
            get { return mCloseButtonLocation; }
            set { mCloseButtonLocation = value; LayoutCloseButton(); }
        }

        public AnchorStyles CloseButtonAnchor
        {
            get { return mBtnClose.Anchor; }
            set { mBtnClose.Anchor = value; }
        }

        public bool ShowMaximize
        {
            get { return this.MaximizeBox; }
            set { this.MaximizeBox = value; }
        }

        /// <summary>Whether a double click on the title bar maximizes and restores the form.</summary>
        public bool EnableMaximize { get; set; } = true;

        /// <summary>The band along each edge where the mouse resizes a form without a system border.</summary>
        public Padding SizableMargin { get; set; }

        public tbBorderStyle BorderStyle { get; set; }

        public Image BorderRise { get; set; }

        /// <summary>Fill docks the form into its parent when it is shown as a page.</summary>
        public tbSizeMode SizeMode
        {
            get { return mSizeMode; }
            set { mSizeMode = value; ApplySizeMode(); }
        }

        public bool IsAutoSize
        {
            get { return this.AutoSize; }
            set { this.AutoSize = value; }
        }

        public bool Shadow
        {
            get { return mShadow; }
            set { mShadow = value; UpdateShadow(); }
        }

        /// <summary>The dark form kept behind the form while Shadow is on; made on first use.</summary>
        protected Form ShadowForm
        {
            get
            {
                if (mShadowForm == null || mShadowForm.IsDisposed)
                {
                    mShadowForm = new Form { FormBorderStyle = FormBorderStyle.None, ShowInTaskbar = false, BackColor = Color.Black, Opacity = 0.2, StartPosition = FormStartPosition.Manual };
                }
                return mShadowForm;
            }
        }

        /// <summary>Shows or hides the shadow without changing Shadow.</summary>
        internal void SetShadowVisible(bool visible)
        {
            if (!visible) { if (mShadowForm != null) mShadowForm.Hide(); return; }
            if (!this.TopLevel || !this.Visible) return;
            Form shadow = this.ShadowForm;
            shadow.Bounds = Rectangle.Inflate(this.Bounds, 4, 4);
            if (!shadow.Visible) shadow.Show(this.Owner);
            shadow.SendToBack();
        }

        private void UpdateShadow()
        {
            SetShadowVisible(mShadow && this.WindowState == FormWindowState.Normal);
        }

        private bool OwnTitleBar
        {
            get { return this.TopLevel && this.FormBorderStyle == FormBorderStyle.None && mTitleHeight > 0; }
        }

        private void LayoutCloseButton()
        {
            mBtnClose.Visible = OwnTitleBar && this.ControlBox;
            int height = Math.Max(1, Math.Min(mBtnClose.Height, (int)mTitleHeight));
            mBtnClose.Height = height;
            mBtnClose.Location = mCloseButtonLocation.X >= 0 ? mCloseButtonLocation : new Point(this.ClientSize.Width - mBtnClose.Width, ((int)mTitleHeight - height) / 2);
            mBtnClose.BringToFront();
        }

        private void ApplySizeMode()
        {
            if (mSizeMode == tbSizeMode.Fill && !this.TopLevel) this.Dock = DockStyle.Fill;
        }

        protected override void OnLoad(EventArgs e)
        {
            InitControls();
            SetInterface();
            ApplySizeMode();
            LayoutCloseButton();
            BeforeFormShow();
            base.OnLoad(e);
        }

        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            bool blnCancel = e.Cancel;
            BeforeFormClose(ref blnCancel);
            e.Cancel = blnCancel;
            base.OnFormClosing(e);
            if (!e.Cancel) SetShadowVisible(false);
        }

        protected override void OnFormClosed(FormClosedEventArgs e)
        {
            if (mShadowForm != null) mShadowForm.Dispose();
            base.OnFormClosed(e);
        }

        protected override void OnVisibleChanged(EventArgs e)
        {
            base.OnVisibleChanged(e);
            UpdateShadow();
        }

        protected override void OnLocationChanged(EventArgs e)
        {
            base.OnLocationChanged(e);
            if (mShadowForm != null && mShadowForm.Visible) UpdateShadow();
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            if (mShadowForm != null && mShadowForm.Visible || mShadow) UpdateShadow();
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (this.BorderStyle != tbBorderStyle.None)
            {
                using (Pen pen = new Pen(Color.FromArgb(200, 200, 200)))
                    e.Graphics.DrawRectangle(pen, 0, 0, this.ClientSize.Width - 1, this.ClientSize.Height - 1);
            }
            if (!OwnTitleBar) return;
            int left = 8;
            if (this.ShowIconOnTitleBar && this.ShowIcon && this.Icon != null)
            {
                int size = Math.Min(16, (int)mTitleHeight);
                e.Graphics.DrawIcon(this.Icon, new Rectangle(left, ((int)mTitleHeight - size) / 2, size, size));
                left += size + 6;
            }
            int right = mBtnClose.Visible ? mBtnClose.Left : this.ClientSize.Width;
            Rectangle rect = new Rectangle(left, 0, Math.Max(0, right - left - 8), (int)mTitleHeight);
            TextFormatFlags flags = TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine;
            if (this.TitleAlignMode == HorizontalAlignment.Center) flags |= TextFormatFlags.HorizontalCenter;
            else if (this.TitleAlignMode == HorizontalAlignment.Right) flags |= TextFormatFlags.Right;
            TextRenderer.DrawText(e.Graphics, this.Text, this.Font, rect, this.ForeColor, flags);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            Invalidate(new Rectangle(0, 0, this.ClientSize.Width, (int)mTitleHeight));
        }

        /// <summary>The edges within SizableMargin of the point, when the form can be resized there.</summary>
        private AnchorStyles EdgesAt(Point pt)
        {
            AnchorStyles edges = AnchorStyles.None;
            if (!this.TopLevel || this.FormBorderStyle != FormBorderStyle.None || this.WindowState != FormWindowState.Normal) return edges;
            Padding m = this.SizableMargin;
            if (pt.X < m.Left) edges |= AnchorStyles.Left;
            if (pt.X >= this.ClientSize.Width - m.Right) edges |= AnchorStyles.Right;
            if (pt.Y < m.Top) edges |= AnchorStyles.Top;
            if (pt.Y >= this.ClientSize.Height - m.Bottom) edges |= AnchorStyles.Bottom;
            return edges;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (e.Button != MouseButtons.Left) return;
            mResizeEdges = EdgesAt(e.Location);
            mMouseDownPoint = Control.MousePosition;
            mMouseDownBounds = this.Bounds;
            if (e.Clicks == 2 && mResizeEdges == AnchorStyles.None && OwnTitleBar && e.Y < mTitleHeight && this.EnableMaximize && this.MaximizeBox)
                this.WindowState = this.WindowState == FormWindowState.Maximized ? FormWindowState.Normal : FormWindowState.Maximized;
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (e.Button != MouseButtons.Left)
            {
                AnchorStyles edges = EdgesAt(e.Location);
                bool horizontal = (edges & (AnchorStyles.Left | AnchorStyles.Right)) != 0;
                bool vertical = (edges & (AnchorStyles.Top | AnchorStyles.Bottom)) != 0;
                bool diagonalDown = edges == (AnchorStyles.Left | AnchorStyles.Top) || edges == (AnchorStyles.Right | AnchorStyles.Bottom);
                this.Cursor = horizontal && vertical ? (diagonalDown ? Cursors.SizeNWSE : Cursors.SizeNESW) : horizontal ? Cursors.SizeWE : vertical ? Cursors.SizeNS : Cursors.Default;
                return;
            }
            Point pos = Control.MousePosition;
            int dx = pos.X - mMouseDownPoint.X, dy = pos.Y - mMouseDownPoint.Y;
            Rectangle b = mMouseDownBounds;
            if (mResizeEdges == AnchorStyles.None)
            {
                if (OwnTitleBar && mMouseDownPoint.Y - b.Top < mTitleHeight && this.WindowState == FormWindowState.Normal) this.Location = new Point(b.X + dx, b.Y + dy);
                return;
            }
            if ((mResizeEdges & AnchorStyles.Left) != 0) { b.X += dx; b.Width -= dx; }
            if ((mResizeEdges & AnchorStyles.Right) != 0) b.Width += dx;
            if ((mResizeEdges & AnchorStyles.Top) != 0) { b.Y += dy; b.Height -= dy; }
            if ((mResizeEdges & AnchorStyles.Bottom) != 0) b.Height += dy;
            this.Bounds = b;
        }
    }
}
