namespace quameVik.Android;

/// <summary>
/// The SMS page of a device.
/// </summary>
public interface IAndroidSMS
{
}
