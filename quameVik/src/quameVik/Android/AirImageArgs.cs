using System.Drawing;

namespace quameVik.Android;

/// <summary>
/// An image that has arrived for an object (e.g. a notification's icon).
/// </summary>
public class AirImageArgs : AirEventArgs
{
    public object Sender { get; set; }

    public Image Image { get; set; }
}
