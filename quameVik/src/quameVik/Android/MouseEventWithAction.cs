using System;
using System.Windows.Forms;

namespace quameVik.Android;

/// <summary>A mouse action seen by AirMouseHook, in screen coordinates.</summary>
public class MouseEventWithAction : EventArgs
{
	public MouseEventArgs MouseEvent { get; }

	public MouseEventWithAction(MouseEventArgs mouseEvent)
	{
		MouseEvent = mouseEvent;
	}
}
