/*
 * Kinds of data a phone backup handles, plus whole backup and recovery.
 */
namespace quameVik.Android;

public enum AirCloudType
{
    /// <summary>
    /// The backup records store these by number, so reordering changes their meaning.
    /// </summary>
    SMS,
    PHOTO,
    MUSIC,
    VIDEO,
    APP,
    Backup,
    Recover
}
