/*
 * Holds a tb control's per-state looks and picks the back image, text colour and image for a given
 * paint state. Each picker checks Pressed first, then Hover, then the resting case. It hands its
 * candidates to tbPaint.Pick in order of preference. Only BackImageFor takes the checked flag, and
 * a set checked image outranks every state.
 */
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// The looks a tb control takes per state (the designer sets them through <c>Style.X</c>):
    /// back images, text colours, images and the cursor.
    /// </summary>
    [TypeConverter(typeof(ExpandableObjectConverter))]
    public class tbStyle
    {
        public bool AlwaysHoverImage { get; set; }
        public Image BackImage { get; set; }
        public Image BackImage_MouseOver { get; set; }
        public Image BackImage_Pressed { get; set; }
        public Image BackImage_Checked { get; set; }
        public Image BackImage_Light { get; set; }
        public Cursor Cursor { get; set; }
        public Color ForeColor { get; set; }
        public Color ForeColor_MouseOver { get; set; }
        public Color ForeColor_Pressed { get; set; }
        public Color ForeColor_Focused { get; set; }
        public Image Image { get; set; }
        public Image Image_MouseOver { get; set; }
        public Image Image_Pressed { get; set; }
        public Image Image_Focused { get; set; }
        /// <summary>
        /// ImageAlign starts as MiddleLeft, so a style left untouched puts its image at the left,
        /// centred vertically.
        /// </summary>
        public ContentAlignment ImageAlign { get; set; } = ContentAlignment.MiddleLeft;
        public string Text { get; set; }

        /// <summary>The back image for a state; hover and pressed fall back to the plain one.</summary>
        public Image BackImageFor(int state, bool isChecked)
        {
            // The checked image wins over pressed and hover only when one is set; otherwise the
            // state decides as usual.
            if (isChecked && BackImage_Checked != null) return BackImage_Checked;
            if (state == tbPaint.Pressed) return tbPaint.Pick(BackImage_Pressed, BackImage_MouseOver, BackImage);
            if (state == tbPaint.Hover) return tbPaint.Pick(BackImage_MouseOver, BackImage);
            return BackImage;
        }

        /// <summary>
        /// fallback goes to every Pick call as the first argument, ahead of the state colours.
        /// </summary>
        public Color ForeColorFor(int state, bool focused, Color fallback)
        {
            if (state == tbPaint.Pressed) return tbPaint.Pick(fallback, ForeColor_Pressed, ForeColor);
            if (state == tbPaint.Hover) return tbPaint.Pick(fallback, ForeColor_MouseOver, ForeColor);
            // Focus counts only at rest, so a pressed or hovered control never gets
            // ForeColor_Focused.
            return focused ? tbPaint.Pick(fallback, ForeColor_Focused, ForeColor) : tbPaint.Pick(fallback, ForeColor);
        }

        public Image ImageFor(int state, bool focused)
        {
            if (state == tbPaint.Pressed) return tbPaint.Pick(Image_Pressed, Image);
            if (state == tbPaint.Hover) return tbPaint.Pick(Image_MouseOver, Image);
            // When the control is not focused, Image is returned as it is, even when it is null.
            return focused ? tbPaint.Pick(Image_Focused, Image) : Image;
        }
    }
}
