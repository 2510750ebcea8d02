/*
 * Three device kinds with implicit values: Device 0, Friend 1, Nearby 2.
 */
namespace quameVik.Android;

public enum AirDeviceType
{
    Device,
    Friend,
    Nearby
}
