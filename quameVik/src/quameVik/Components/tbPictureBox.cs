using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// A picture box that shows the picture for its state: with ImageState Linear or Visible the
    /// picture is a strip of frames (normal, hover, pressed, disabled) and the box shows the one
    /// for the mouse; Image_Enter, when set, is shown while the mouse is over it.
    /// </summary>
    public class tbPictureBox : PictureBox
    {
        private const int Frames = 4;
        private Image mImage;
        private bool mHover, mPressed;
        private ImageState mState = ImageState.Normal;

        public tbPictureBox()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
        }

        public ImageState ImageState { get { return mState; } set { mState = value; ShowState(); } }
        public ImageState State { get { return ImageState; } set { ImageState = value; } }
        public Image Image_Enter { get; set; }
        public bool ShowPressed { get; set; }
        public bool ShowInvalidate { get; set; }
        public bool NeedKeepHandCursor { get { return Cursor == Cursors.Hand; } set { Cursor = value ? Cursors.Hand : Cursors.Default; } }
        public bool AdjustSizeByContent { get; set; }

        /// <summary>The whole picture (a strip of frames when ImageState is Linear or Visible).</summary>
        public new Image Image
        {
            get { return mImage; }
            set { mImage = value; ShowState(); }
        }

        public Image DisplayImage { get { return Image; } set { Image = value; } }

        /// <summary>Takes a new picture and shows its frame for the present state.</summary>
        public void SetImageByState(Image img)
        {
            Image = img;
        }

        private void ShowState()
        {
            int state = !Enabled && ShowInvalidate ? tbPaint.Disabled : mPressed && ShowPressed ? tbPaint.Pressed : mHover ? tbPaint.Hover : tbPaint.Normal;
            Image img = state == tbPaint.Hover && Image_Enter != null ? Image_Enter : mImage;
            Image old = base.Image;
            if (img != null && (ImageState == ImageState.Linear || ImageState == ImageState.Visible))
            {
                Rectangle src = tbPaint.SourceRect(img, ImageState, Frames, state);
                var frame = new Bitmap(src.Width, src.Height);
                using (Graphics g = Graphics.FromImage(frame)) g.DrawImage(img, new Rectangle(Point.Empty, src.Size), src, GraphicsUnit.Pixel);
                base.Image = frame;
            }
            else base.Image = img;
            if (old != null && old != mImage && old != Image_Enter) old.Dispose();
            if (AdjustSizeByContent && base.Image != null) Size = base.Image.Size;
        }

        protected override void OnMouseEnter(System.EventArgs e) { base.OnMouseEnter(e); mHover = true; ShowState(); }

        protected override void OnMouseLeave(System.EventArgs e) { base.OnMouseLeave(e); mHover = mPressed = false; ShowState(); }

        protected override void OnMouseDown(MouseEventArgs e) { base.OnMouseDown(e); mPressed = true; ShowState(); }

        protected override void OnMouseUp(MouseEventArgs e) { base.OnMouseUp(e); mPressed = false; ShowState(); }

        protected override void OnEnabledChanged(System.EventArgs e) { base.OnEnabledChanged(e); ShowState(); }
    }
}
