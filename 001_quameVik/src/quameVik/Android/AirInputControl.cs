using System;
using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Android;

/// <summary>
/// The box whose typing goes to the phone's input method while CanInput is set.
/// </summary>
public class AirInputControl : UserControl
{
    private readonly TextBox mText = new TextBox { Multiline = true, Dock = DockStyle.Fill };
    private bool mCanInput;
    private bool mUseAirDroidIme;

    public event EventHandler CanInputChanged;
    public event EventHandler UserAirInputChanged;
    public event EventHandler UseAirDroidImeResult;

    public AirInputControl(int x, int y, int width, int height)
    {
        Bounds = new Rectangle(x, y, width, height);
        Controls.Add(mText);
        mText.KeyPress += (s, e) =>
        {
            if (CanInput)
            {
                Device?.SendInput("text", 0, 0, e.KeyChar);
            }
        };
        // Entering the box asks the phone to switch to this input method when it is not yet in use.
        mText.Enter += (s, e) =>
        {
            if (!UseAirDroidIme && Device != null)
            {
                SetUseAirDroidImeResult((int)AndeventAirIMEHelper.StartUseAirime(Device.IP));
                UseAirDroidImeResult?.Invoke(this, EventArgs.Empty);
            }
        };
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
