/*
 * Turns JSON into SMS conversation groups and pages of messages. ParseSMSGroup reads a group
 * summary from a string or a parsed JsonObject. ParseSMSMessageResult reads one page and converts
 * each entry through ConvertJsonToMessage, which drops entries lacking SMSCount or SMSIndex and
 * later parts of multipart messages. A group also keeps search hits per search id in SearchSMS.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using quameVik.CoreFoundation;

namespace quameVik.Android;

public partial class AirSMSGroup
{
    public int GroupId { get; set; }

    public int MessageCount { get; set; }

    public int UnReadMessageCount { get; set; }

    public string ContactName { get; set; }

    public string ContactPhoneNumber { get; set; }

    public string Summary { get; set; }

    public SMSType LastSMSType { get; set; }

    public DateTime MaxDate { get; set; }

    public long MaxTimestamp { get; set; }

    public bool ContactHasPhoto { get; set; } = true;

    public List<long> SearchSId { get; set; } = new List<long>();

    /// <summary>
    /// Maps a search id to the messages it matched.
    /// </summary>
    public Dictionary<long, List<SMSMessage>> SearchSMS { get; set; } = new Dictionary<long, List<SMSMessage>>();

    public void AddSearchSMS(long sId, List<SMSMessage> listSMS)
    {
        // Removing first lets Add succeed for a repeated id, since Dictionary.Add throws on a
        // duplicate key; the newer list replaces the old one.
        if (SearchSMS.ContainsKey(sId))
        {
            SearchSMS.Remove(sId);
        }

        SearchSMS.Add(sId, listSMS);
    }

    public void RemoveSearchSMS(List<string> listSId)
    {
        // Ids arrive as strings and are parsed by Convert.ToInt64, which throws on non-numeric
        // text; ids missing from the dictionary are skipped by Remove.
        listSId.DoForEach(x => SearchSMS.Remove(Convert.ToInt64(x)));
    }

    public static AirSMSGroup ParseSMSGroup(string strGroup)
    {
        // Null, empty or whitespace input returns null without parsing.
        if (strGroup.IsNullOrWhiteSpace())
        {
            return null;
        }

        JsonObject joGroup = new JsonParser(strGroup).ParseObject();
        return ParseSMSGroup(joGroup);
    }

    public static AirSMSGroup ParseSMSGroup(JsonObject joGroup)
    {
        // Keys here are camelCase, unlike the PascalCase keys read by AirSMSMessageResult.
        AirSMSGroup group = new AirSMSGroup();
        group.GroupId = joGroup["groupID"].IntValue;
        group.MessageCount = joGroup["messageCount"].IntValue;
        group.UnReadMessageCount = joGroup["unReadMessageCount"].IntValue;
        // The as string casts give null, not an exception, when a value is not text.
        group.ContactName = joGroup["contactName"].Value as string;
        group.ContactPhoneNumber = joGroup["contactPhoneNumber"].Value as string;
        group.Summary = joGroup["summary"].Value as string;
        // The integer is cast straight to SMSType, so a number outside the enum stays as that
        // number.
        group.LastSMSType = (SMSType)joGroup["lastSMSType"].IntValue;
        group.MaxDate = joGroup["maxDate"].DateTimeValue;
        group.MaxTimestamp = joGroup["maxDateTimestamp"].AsLong;

        return group;
    }
}

public class AirSMSMessageResult
{
    public int GroupId { get; set; }

    /// <summary>
    /// The parser always overwrites this, so -1 is seen only on instances built directly.
    /// </summary>
    public int Order { get; set; } = -1;

    public int Total { get; set; }

    public int Count { get; set; }

    public long MinTimestamp { get; set; }

    public long SelectTimestamp { get; set; }

    public int SelectMessageId { get; set; }

    public List<SMSMessage> ListSMSMessage { get; set; }

    public static AirSMSMessageResult ParseSMSMessageResult(string strJson)
    {
        JsonObject joSMSMessageResult = new JsonParser(strJson).ParseObject();
        // A null parse result makes the method return null.
        if (joSMSMessageResult != null)
        {
            AirSMSMessageResult result = new AirSMSMessageResult();
            result.GroupId = joSMSMessageResult["GroupID"].IntValue;
            result.Order = joSMSMessageResult["Order"].IntValue;
            result.Total = joSMSMessageResult["Total"].IntValue;
            result.Count = joSMSMessageResult["Count"].IntValue;
            result.MinTimestamp = joSMSMessageResult["MinTimestamp"].AsLong;
            result.SelectTimestamp = joSMSMessageResult["SelectTimestamp"].AsLong;
            result.SelectMessageId = joSMSMessageResult["SelectMessageID"].IntValue;
            // If SMSMessages is absent or not a JsonArray, the ?. leaves the list null rather than
            // empty. Rejected entries are filtered out, so three tokens where one is a second part
            // of a long message yield two messages.
            result.ListSMSMessage = (joSMSMessageResult["SMSMessages"].Value as JsonArray)?.Token.Select(jo => ConvertJsonToMessage(new JsonObject((Newtonsoft.Json.Linq.JObject)jo))).Where(sms => sms != null).ToList();
            return result;
        }

        return null;
    }

    private static SMSMessage ConvertJsonToMessage(JsonObject joMessage)
    {
        // An entry lacking either value is skipped entirely.
        if (joMessage["SMSCount"] == JsonValue.NULL || joMessage["SMSIndex"] == JsonValue.NULL)
        {
            return null;
        }

        var sms = new SMSMessage();

        int iSMSCount = joMessage["SMSCount"].IntValue;
        int iSMSIndex = joMessage["SMSIndex"].IntValue;
        // A message split into 3 parts arrives as SMSCount 3 with SMSIndex 0, 1 and 2; only index
        // 0 is kept. A single-part message has SMSCount 1 and is kept whatever its index.
        if (iSMSCount > 1 && iSMSIndex != 0) //长短信合并
        {
            return null;
        }

        sms.isDownload = false;
        sms.MsgID = joMessage["MsgID"].IntValue;
        sms.Status = joMessage["Status"].IntValue;
        sms.SMSType = (SMSType)joMessage["SMSType"].IntValue;
        sms.PhoneNumber = joMessage["PhoneNumber"].Value as string;
        sms.Service = (SMSService)joMessage["Service"].IntValue;
        sms.SendDate = joMessage["SendDate"].DateTimeValue.ChineseDateTimeStandardTimeZone();
        sms.SendSeqNumber = joMessage["SendSeqNumber"].IntValue;
        sms.Summary = joMessage["Summary"].Value as string;
        sms.Content = joMessage["Content"].Value as string;
        // A returned message always has isDownload true, since the earlier false is overwritten
        // before return.
        sms.isDownload = true;
        sms.GroupID = joMessage["GroupID"].IntValue;
        sms.ReadReportCount = joMessage["ReadReportCount"].IntValue;
        // Each parsed message starts with its time hidden.
        sms.ShouldShowTime = false;
        sms.SMSCount = iSMSCount;
        sms.SMSIndex = iSMSIndex;

        return sms;
    }
}
