namespace quameVik.Android;

/// <summary>
/// The phone's contacts as a page keeps them (mContactDB of the SMS and home pages).
/// </summary>
public class AirdroidContact
{
}
