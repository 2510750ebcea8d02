/*
 * A JSON array over a Newtonsoft JArray; Token hands that JArray to JsonValue.ToToken when the
 * array is nested inside another value.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace quameVik.CoreFoundation
{
    public class JsonArray
    {
        private readonly JArray m_Array;

        public JsonArray()
        {
            m_Array = new JArray();
        }

        internal JsonArray(JArray array)
        {
            m_Array = array;
        }

        internal JArray Token
        {
            get { return m_Array; }
        }

        /// <summary>
        /// A null value, or JsonValue.NULL, is added as a JSON null.
        /// </summary>
        public void Put(object value)
        {
            m_Array.Add(JsonValue.ToToken(value));
        }

        /// <summary>
        /// Compact text with no spaces or line breaks, such as [1,"a"].
        /// </summary>
        public override string ToString()
        {
            return m_Array.ToString(Formatting.None);
        }
    }
}
