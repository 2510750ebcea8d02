using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace quameVik.Android;

public partial class AirSocket
{
    /// <summary>
    /// This phone's conversations, asked for afresh, as a pop-up looks its caller up in them.
    /// </summary>
    public SmsController SmsController => new SmsController(Device);

    /// <summary>
    /// The pop-up settings the server gives; the account's socket keeps them.
    /// </summary>
    public AssistantWindowController AssistantWindowController => mAssistant ??= new AssistantWindowController(Owner ?? this);

    private AssistantWindowController mAssistant;
}

/// <summary>
/// A phone's SMS conversations.
/// </summary>
public class SmsController
{
    public SmsController(AirDevice dev)
    {
        lstGroup = JArray.Parse(dev.GetSMSGroups()).Select(jo => AirSMSGroup.ParseSMSGroup(jo.ToString())).ToList();
    }

    public List<AirSMSGroup> lstGroup { get; }
}

/// <summary>
/// Reads the pop-up (assistant window) settings of the account from the server; null when it has none.
/// </summary>
public class AssistantWindowController
{
    private readonly AirSocket mSocket;

    public AssistantWindowController(AirSocket socket)
    {
        mSocket = socket;
    }

    public AssistantWindowConfig GetConfigXml()
    {
        return mSocket.GetAccountData("assistant")?.ToObject<AssistantWindowConfig>();
    }
}

public class AssistantWindowConfig
{
    public string ENABLE_COMCOMPANY { get; set; }
}
