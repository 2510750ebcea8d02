using System;

namespace quameVik.Android
{
    public static class TypeConvert
    {
        /// <summary>
        /// The value's text; null and DBNull give "".
        /// </summary>
        public static string ObjectToString(object value)
        {
            return value == null || value is DBNull ? string.Empty : value.ToString();
        }
    }
}
