namespace quameVik.Android;

/// <summary>
/// Event arguments that carry one value.
/// </summary>
public class AirEventArgs<T> : AirEventArgs
{
    public AirEventArgs(T data)
    {
        Data = data;
        Value = data;
    }

    public T Data { get; }

    public T Parameter1 => Data;
}
