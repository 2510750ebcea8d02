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

        /// <summary>
        /// The device whose call log holds the call.
        /// </summary>
        public AirDevice Device { get; set; }

        /// <summary>
        /// The id of the contact with this number; empty when none has it.
        /// </summary>
        public string ContactId { get; set; } = string.Empty;

        /// <summary>
        /// The label of the contact's number (e.g. "phone_type_0"), when a contact has it.
        /// </summary>
        public string PsMngrType { get; set; }

        /// <summary>
        /// The length the phone gives, in seconds; null when it gives none.
        /// </summary>
        public int? Duration { get; set; }

        public string CTctInfoMain => PhoneNumber;

        public string Phone => PhoneNumber;

        public DateTime CallTime => CallDate;

        /// <summary>
        /// The record the call's details and deletion work on: this call.
        /// </summary>
        public CallInfo ConInfo => this;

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
