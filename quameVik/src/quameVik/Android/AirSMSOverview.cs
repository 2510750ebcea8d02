/*
 * Holds a device's SMS counts as eight integers, four for messages and four for threads, with a
 * static Convert entry point that takes a JSON string.
 */
using System;
using quameVik.CoreFoundation;

namespace quameVik.Android
{
    public class AirSMSOverview
    {

        public int All { get; set; }

        public int UnRead { get; set; }

        public int Draft { get; set; }

        public int Error { get; set; }

        public int ThreadCount { get; set; }

        public int ThreadUnreadCount { get; set; }

        public int ThreadDraftCount { get; set; }

        public int ThreadFailCount { get; set; }

        public static AirSMSOverview Convert(string strJson)
        {
            return null;
        }
    }
}
