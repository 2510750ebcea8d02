using System;
using quameVik.Android;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// One text message of a conversation, as read from the phone or composed here.
    /// </summary>
    public class SMSMessage
    {
        public int MsgID { get; set; }

        /// <summary>
        /// The message's identifier as text, as the views key it.
        /// </summary>
        public string Id
        {
            get { return MsgID.ToString(); }
        }

        public int GroupID { get; set; }

        public int Status { get; set; }

        public SMSType SMSType { get; set; }

        public SMSService Service { get; set; }

        public string PhoneNumber { get; set; }

        public DateTime SendDate { get; set; }

        public long Timestamp { get; set; }

        public int SendSeqNumber { get; set; }

        public string Summary { get; set; }

        public string Content { get; set; }

        /// <summary>
        /// The text being sent; the same value as Content.
        /// </summary>
        public string Body
        {
            get { return Content; }
            set { Content = value; }
        }

        public int ReadReportCount { get; set; }

        public bool ShouldShowTime { get; set; }

        public int SMSCount { get; set; }

        public int SMSIndex { get; set; }

        public bool isDownload { get; set; }

        public object TaskId { get; set; }
    }
}
