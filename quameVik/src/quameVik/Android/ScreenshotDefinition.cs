namespace quameVik.Android;

/// <summary>
/// The size of the phone's screen picture asked for while mirroring: low, standard or high
/// definition (ucAirMirrorSwitchQuality tells them apart by Width).
/// </summary>
public class ScreenshotDefinition
{
	public int Width { get; }

	public int Height { get; }

	public ScreenshotDefinition(int width, int height)
	{
		Width = width;
		Height = height;
	}

	public static ScreenshotDefinition Lowest() => new ScreenshotDefinition(480, 270);

	public static ScreenshotDefinition SD() => new ScreenshotDefinition(640, 360);

	public static ScreenshotDefinition Highest() => new ScreenshotDefinition(1280, 720);
}
