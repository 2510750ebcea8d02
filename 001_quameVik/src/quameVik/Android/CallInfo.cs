using System;
using System.Drawing;
using System.Collections.Generic;

namespace quameVik.Android
{
    /// <summary>
    /// 通话记录
    /// </summary>
    public class CallInfo : IComparable<CallInfo>, IEquatable<CallInfo>
    {
        public string Id { get; set; }

        public string Name { get; set; }

        public string PhoneNumber { get; set; }

        /// <summary>
        /// Set separately from PhoneNumber. Nothing here keeps the two consistent.
        /// </summary>
        public bool HasPhone { get; set; }

        public Image Photo { get; set; }

        public string CallShowDate { get; set; }

        public DateTime CallDate { get; set; }

        public TimeSpan CallTimeSpan { get; set; }

        public CallType CallType { get; set; }

        public PhoneContact PhoneContact { get; set; }

        public int CompareTo(CallInfo other)
        {
            // Orders entries by CallDate, oldest first. The argument must not be null, because
            // other.CallDate is read without a check.
            return Comparer<DateTime>.Default.Compare(CallDate, other.CallDate);
        }

        public bool Equals(CallInfo other)
        {
            return true;
        }
    }
}
