namespace quameVik.Android;

/// <summary>
/// The mouse watch of the mirroring tips, which stop it once they are hidden.
/// </summary>
public class AirMouseHook
{
	public bool IsRunning { get; private set; } = true;

	public void Stop()
	{
		IsRunning = false;
	}
}
