namespace quameVik.Android;

/// <summary>
/// The handler of a device-layer event whose arguments are of type T (e.g. AirSocket.OnNotifi).
/// </summary>
public delegate void CEventHandler<T>(object sender, T e);
