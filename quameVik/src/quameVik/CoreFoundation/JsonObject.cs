using System;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// A JSON object. Reading and writing are handed on to Newtonsoft.Json; a key that is missing
    /// or null reads as JsonValue.NULL.
    /// </summary>
    public class JsonObject
    {
        private readonly JObject m_Object;

        public JsonObject()
        {
            m_Object = new JObject();
        }

        public JsonObject(string json)
        {
            m_Object = JObject.Parse(json);
        }

        internal JsonObject(JObject obj)
        {
            m_Object = obj;
        }

        internal JObject Token
        {
            get { return m_Object; }
        }

        public JsonValue this[string key]
        {
            get { return JsonValue.From(m_Object[key]); }
        }

        /// <summary>
        /// The key is written as its text, so an enum key is stored under its name.
        /// </summary>
        public void Put(object key, object value)
        {
            m_Object[Convert.ToString(key)] = JsonValue.ToToken(value);
        }

        /// <summary>
        /// Wraps this object in a one-element array.
        /// </summary>
        public JsonArray getJsonArray()
        {
            JsonArray array = new JsonArray();
            array.Put(this);
            return array;
        }

        public override string ToString()
        {
            return m_Object.ToString(Formatting.None);
        }
    }
}
