namespace quameVik.Android;

/// <summary>
/// The names of the log's modules, operations and log types.
/// </summary>
public static class AirLogConst
{
    public const string MODULE_AIR_IME = "AirIME";
    public const string OPERATION_STATUS = "OperationStatus";
    public const string PCLOGTYPE_DEBUG_CRASH = "DebugCrash";
    public const string CRASH = "Crash";
}

/// <summary>
/// Writes a module's operation results and crashes to the client's log (AirLog).
/// </summary>
public static class AirLogHelper
{
    public static void AirLog(AirDevice dev, string module, string operation, AirErrorCode code, string error = null)
    {
        quameVik.Android.AirLog.Log($"{module} {operation} {dev?.SerialNumber} {code} {error}".TrimEnd());
    }

    public static void AirLog(string type, string name, string message)
    {
        quameVik.Android.AirLog.Log($"{type} {name} {message}");
    }
}
