/*
 * Exercises the JSON parsers for SMS group summaries and message-page results: full input, missing
 * keys, null values and input that is blank or not an object.
 */
using quameVik.Android;
using Xunit;

namespace quameVik.Tests
{
    public class AirSMSGroupTests
    {
        [Fact]
        public void ParsesTheGroupKeys()
        {
            // messageCount arrives as a quoted string and lastSMSType as the number 2; the asserts
            // expect 12 and SMSType.Sent.
            var group = AirSMSGroup.ParseSMSGroup("{\"groupID\":7,\"messageCount\":\"12\",\"unReadMessageCount\":2,"
                + "\"contactName\":\"Ann\",\"contactPhoneNumber\":\"555\",\"summary\":\"hi\",\"lastSMSType\":2,"
                + "\"maxDate\":\"2024-05-01 10:30:00\",\"maxDateTimestamp\":1714559400000}");

            Assert.Equal(7, group.GroupId);
            Assert.Equal(12, group.MessageCount);
            Assert.Equal(2, group.UnReadMessageCount);
            Assert.Equal("Ann", group.ContactName);
            Assert.Equal("555", group.ContactPhoneNumber);
            Assert.Equal("hi", group.Summary);
            Assert.Equal(SMSType.Sent, group.LastSMSType);
            Assert.Equal(new System.DateTime(2024, 5, 1, 10, 30, 0), group.MaxDate);
            Assert.Equal(1714559400000L, group.MaxTimestamp);
        }

        [Fact]
        public void MissingKeysReadAsEmptyAndBlankTextAsNoGroup()
        {
            var group = AirSMSGroup.ParseSMSGroup("{\"groupID\":3,\"contactName\":null}");
            Assert.Equal(3, group.GroupId);
            // Absent keys give defaults, such as 0 for counts, while an explicit null gives a null
            // string.
            Assert.Equal(0, group.MessageCount);
            Assert.Null(group.ContactName);
            Assert.Null(AirSMSGroup.ParseSMSGroup("  "));

            // Result keys are capitalized, unlike the group keys above.
            var result = AirSMSMessageResult.ParseSMSMessageResult("{\"GroupID\":3,\"Order\":1,\"Total\":9,\"MinTimestamp\":5}");
            Assert.Equal(9, result.Total);
            Assert.Equal(5L, result.MinTimestamp);
            // A JSON array yields null.
            Assert.Null(AirSMSMessageResult.ParseSMSMessageResult("[]"));
        }
    }
}
