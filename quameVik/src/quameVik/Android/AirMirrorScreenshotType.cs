namespace quameVik.Android;

public enum AirMirrorScreenshotType
{
    Jpg,
    Png
}
