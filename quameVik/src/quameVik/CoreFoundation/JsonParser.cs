using Newtonsoft.Json.Linq;

namespace quameVik.CoreFoundation
{
    public class JsonParser
    {
        private readonly string m_Json;

        public JsonParser(string json)
        {
            m_Json = json;
        }

        /// <summary>
        /// Text that is not a JSON object (an array, a number, nothing) gives null; malformed text
        /// throws Newtonsoft's JsonReaderException.
        /// </summary>
        public JsonObject ParseObject()
        {
            if (string.IsNullOrWhiteSpace(m_Json))
            {
                return null;
            }
            JObject obj = JToken.Parse(m_Json) as JObject;
            return obj == null ? null : new JsonObject(obj);
        }
    }
}
