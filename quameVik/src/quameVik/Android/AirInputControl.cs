using System;
using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Android;

/// <summary>
/// The input method's state for a phone: whether the phone uses this input method and typing
/// (in the input view's box) may go to it. It holds no view of its own, so it stays hidden.
/// </summary>
public class AirInputControl : UserControl
{
    private bool mCanInput;
    private bool mUseAirDroidIme;

    public event EventHandler CanInputChanged;
    public event EventHandler UserAirInputChanged;
    public event EventHandler UseAirDroidImeResult;

    public AirInputControl(int x, int y, int width, int height)
    {
        Bounds = new Rectangle(x, y, width, height);
        Visible = false;
    }

    public AirDevice Device { get; set; }

    public bool CanInput
    {
        get => mCanInput;
        set
        {
            if (mCanInput != value)
            {
                mCanInput = value;
                CanInputChanged?.Invoke(this, EventArgs.Empty);
            }
        }
    }

    public bool UseAirDroidIme
    {
        get => mUseAirDroidIme;
        set
        {
            if (mUseAirDroidIme != value)
            {
                mUseAirDroidIme = value;
                UserAirInputChanged?.Invoke(this, EventArgs.Empty);
            }
        }
    }

    /// <summary>
    /// 0 is success: the phone uses this input method and typing goes through.
    /// </summary>
    public void SetUseAirDroidImeResult(int code)
    {
        UseAirDroidIme = code == 0;
        CanInput = code == 0;
    }
}
