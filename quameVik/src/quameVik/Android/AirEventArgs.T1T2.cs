namespace quameVik.Android;

/// <summary>
/// Event arguments that carry two values.
/// </summary>
public class AirEventArgs<T1, T2> : AirEventArgs
{
    public AirEventArgs(T1 parameter1, T2 parameter2)
    {
        Parameter1 = parameter1;
        Parameter2 = parameter2;
    }

    public T1 Parameter1 { get; }

    public T2 Parameter2 { get; }
}
