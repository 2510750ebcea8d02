/*
 * An enum of login types with a single member, None.
 */
namespace quameVik.CoreFoundation
{
    public enum iTunesLoginType
    {
        None
    }
}
