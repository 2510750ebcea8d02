using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Threading;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Steps through the frames of an animated picture (a GIF) on the thread that calls
    /// StartAnimation, raising OnFrameChanged at each frame until StopAnimation.
    /// </summary>
    public class AnimateImage : IDisposable
    {
        private const int PropertyTagFrameDelay = 0x5100;

        private readonly Image m_Image;
        private readonly int m_FrameCount;
        private readonly int[] m_Delays;
        private volatile bool m_Running;

        public event EventHandler OnFrameChanged;

        public AnimateImage(Image image)
        {
            m_Image = image;
            m_FrameCount = image.GetFrameCount(FrameDimension.Time);
            m_Delays = new int[m_FrameCount];
            byte[] delays = Array.Exists(image.PropertyIdList, id => id == PropertyTagFrameDelay) ? image.GetPropertyItem(PropertyTagFrameDelay).Value : null;
            for (int i = 0; i < m_FrameCount; i++)
            {
                // The GIF delay is in hundredths of a second; none or 0 plays at 10 frames a second.
                int delay = delays == null || delays.Length < (i + 1) * 4 ? 0 : BitConverter.ToInt32(delays, i * 4) * 10;
                m_Delays[i] = delay > 0 ? delay : 100;
            }
        }

        public Image CurrentFrame
        {
            get
            {
                lock (m_Image)
                {
                    return new Bitmap(m_Image);
                }
            }
        }

        /// <summary>
        /// Runs until StopAnimation; the state argument lets it run as a thread-pool work item.
        /// </summary>
        public void StartAnimation(object state)
        {
            m_Running = true;
            int frame = 0;
            while (m_Running && m_FrameCount > 1)
            {
                Thread.Sleep(m_Delays[frame]);
                frame = (frame + 1) % m_FrameCount;
                lock (m_Image)
                {
                    m_Image.SelectActiveFrame(FrameDimension.Time, frame);
                }
                OnFrameChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public void StopAnimation()
        {
            m_Running = false;
        }

        public void Dispose()
        {
            StopAnimation();
            m_Image.Dispose();
        }
    }
}
