using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace quameVik.Android;

/// <summary>
/// A page of a phone's call log, newest first.
/// </summary>
public class CallLog
{
    public List<CallInfo> CallInfos { get; } = new List<CallInfo>();

    /// <summary>
    /// From the phone's answer: id, number, type (1 incoming, 2 outgoing, 3 missed), date (ms), duration (s, may be missing).
    /// </summary>
    public static CallLog Parse(JArray calls)
    {
        CallLog log = new CallLog();
        log.CallInfos.AddRange(calls.Select(c => new CallInfo
        {
            Id = (string)c["id"],
            PhoneNumber = (string)c["number"],
            HasPhone = true,
            CallDate = DateTimeOffset.FromUnixTimeMilliseconds((long)c["date"]).LocalDateTime,
            Duration = (int?)c["duration"],
            CallTimeSpan = TimeSpan.FromSeconds((int?)c["duration"] ?? 0),
            CallType = (int)c["type"] == 1 ? CallType.EnterCall : (int)c["type"] == 2 ? CallType.OutCall : CallType.MissCall
        }));
        return log;
    }
}
