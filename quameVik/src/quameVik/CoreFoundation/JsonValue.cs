using System;
using System.Globalization;
using Newtonsoft.Json.Linq;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// One value read from a JsonObject or JsonArray. A missing key and a JSON null are both the
    /// single NULL instance, so callers can test with ==; its accessors give 0, null or
    /// DateTime.MinValue.
    /// </summary>
    public class JsonValue
    {
        public static readonly JsonValue NULL = new JsonValue(null);

        private readonly JToken m_Token;

        private JsonValue(JToken token)
        {
            m_Token = token;
        }

        internal static JsonValue From(JToken token)
        {
            if (token == null || token.Type == JTokenType.Null || token.Type == JTokenType.Undefined)
            {
                return NULL;
            }
            return new JsonValue(token);
        }

        internal static JToken ToToken(object value)
        {
            if (value is JsonObject)
            {
                return ((JsonObject)value).Token;
            }
            if (value is JsonArray)
            {
                return ((JsonArray)value).Token;
            }
            if (value is JsonValue)
            {
                return ((JsonValue)value).m_Token ?? JValue.CreateNull();
            }
            return value == null ? JValue.CreateNull() : JToken.FromObject(value);
        }

        /// <summary>
        /// A string, number or bool as its .NET value; an object or array as JsonObject/JsonArray.
        /// </summary>
        public object Value
        {
            get
            {
                if (m_Token is JObject)
                {
                    return new JsonObject((JObject)m_Token);
                }
                if (m_Token is JArray)
                {
                    return new JsonArray((JArray)m_Token);
                }
                JValue value = m_Token as JValue;
                return value == null ? null : value.Value;
            }
        }

        /// <summary>
        /// Numbers and numeric text convert; an empty text gives 0.
        /// </summary>
        public int IntValue
        {
            get { return (int)AsLong; }
        }

        public long AsLong
        {
            get
            {
                object value = Value;
                if (value == null || (value is string && ((string)value).Length == 0))
                {
                    return 0;
                }
                return Convert.ToInt64(value, CultureInfo.InvariantCulture);
            }
        }

        /// <summary>
        /// A JSON date or a date text such as "2024-05-01 10:00:00".
        /// </summary>
        public DateTime DateTimeValue
        {
            get
            {
                object value = Value;
                if (value is DateTime)
                {
                    return (DateTime)value;
                }
                return value == null ? DateTime.MinValue : Convert.ToDateTime(value, CultureInfo.InvariantCulture);
            }
        }

        public override string ToString()
        {
            return Convert.ToString(Value, CultureInfo.InvariantCulture);
        }
    }
}
