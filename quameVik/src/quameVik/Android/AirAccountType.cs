/*
 * Names the two kinds of account: ordinary and business.
 */
namespace quameVik.Android;

public enum AirAccountType
{
    Normal,
    Business
}
