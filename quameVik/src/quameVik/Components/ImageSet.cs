using System.Drawing;

namespace quameVik.Components
{
    /// <summary>
    /// A button's pictures for its states, in the order normal, hover, pressed and disabled;
    /// the ones left out fall back as tbButton's own state images do.
    /// </summary>
    public class ImageSet
    {
        public ImageSet(params Image[] images)
        {
            Images = images ?? new Image[0];
        }

        public Image[] Images { get; }

        public Image this[int state] => state < Images.Length ? Images[state] : null;
    }
}
