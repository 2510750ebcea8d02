using System.Collections.Generic;
using quameVik.CoreFoundation;

namespace quameVik.Android
{
    /// <summary>
    /// The messages of the conversation that have been read so far, kept in the order they came.
    /// </summary>
    public partial class AirSMSGroup
    {
        public List<SMSMessage> ListSMSMessageInfo { get; } = new List<SMSMessage>();

        /// <summary>
        /// A message is the same message when its Timestamp is.
        /// </summary>
        public bool Exists(long timestamp)
        {
            return ListSMSMessageInfo.Exists(x => x.Timestamp == timestamp);
        }

        public void AddListSMSMessage(SMSMessage message)
        {
            ListSMSMessageInfo.Add(message);
        }
    }
}
