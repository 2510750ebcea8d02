/*
 * Result codes where zero is Success and every failure is negative.
 */
namespace quameVik.Android;

public enum AirErrorCode
{
    Success = 0,
    Failed = -1,
    DeviceNotFound = -2,
    ADBConnectionTimeout = -3,
    m_E_ENABLE_AIRIME_DIFFERENT_LAN = -4
}
