/*
 * Builds an SMS search result from two JSON array strings, turning each element into an
 * AirSMSGroup through AirSMSGroup.ParseSMSGroup and pairing both lists with the device.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using quameVik.CoreFoundation;

namespace quameVik.Android
{
    public class AirSMSSearchGroupResult
    {
        /// <summary>
        /// 是否搜索成功
        /// </summary>
        public bool IsSucceed { get; set; }

        /// <summary>
        /// 设备
        /// </summary>
        public AirDevice Device { get; set; }

        /// <summary>
        /// 搜索的群组
        /// </summary>
        public List<AirSMSGroup> GroupSearchResult { get; set; }

        /// <summary>
        /// 搜索得到的群组
        /// </summary>
        public List<AirSMSGroup> SMSSearchResult { get; set; }

        public static AirSMSSearchGroupResult Convert(AirDevice dev, string strGroupResult, string strSMSResult)
        {
            // Each input must be JSON array text, or JArray.Parse throws; "[]" gives an empty
            // list, and each element is turned back into text before ParseSMSGroup reads it.
            Func<string, List<AirSMSGroup>> parse = s => Newtonsoft.Json.Linq.JArray.Parse(s).Select(jo => AirSMSGroup.ParseSMSGroup(jo.ToString())).ToList();
            // IsSucceed is true whenever both parses return, since a parse failure throws before
            // this object is built.
            return new AirSMSSearchGroupResult { IsSucceed = true, Device = dev, GroupSearchResult = parse(strGroupResult), SMSSearchResult = parse(strSMSResult) };
        }
    }
}
