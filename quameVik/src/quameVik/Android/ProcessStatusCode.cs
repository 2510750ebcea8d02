namespace quameVik.Android;

/// <summary>
/// The outcome of starting a process: a code (0 or the exit code, or an ErrorCode) and a message.
/// </summary>
public class ProcessStatusCode
{
    public int Code { get; set; }

    public string Message { get; set; }
}

/// <summary>
/// Why a process could not be started.
/// </summary>
public enum ErrorCode
{
    MissFile = -2
}
