using System;
using System.Collections.Generic;
using System.Text;
using quameVik.Android;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// Extension methods the library and the client call on framework types.
    /// </summary>
    public static class Extensions
    {
        public static bool IsNullOrWhiteSpace(this string value)
        {
            return string.IsNullOrWhiteSpace(value);
        }

        public static bool IsEmpty(this string value)
        {
            return string.IsNullOrEmpty(value);
        }

        public static string FormatWith(this string format, params object[] args)
        {
            return string.Format(format, args);
        }

        public static void DoForEach<T>(this IEnumerable<T> items, Action<T> action)
        {
            foreach (T item in items)
            {
                action(item);
            }
        }

        /// <summary>
        /// A wall-clock time in China standard time (UTC+8, no daylight saving), as the phone writes its
        /// dates, read as the same moment in this PC's time zone.
        /// </summary>
        public static DateTime ChineseDateTimeStandardTimeZone(this DateTime value)
        {
            return DateTime.SpecifyKind(value.AddHours(-8), DateTimeKind.Utc).ToLocalTime();
        }

        /// <summary>
        /// The text for this key in the chosen language.
        /// </summary>
        public static string Localizated(this string key)
        {
            return LanguageInterface.GetInstance().GetString(key);
        }

        public static string Translate(this string key)
        {
            return LanguageInterface.GetInstance().GetString(key);
        }

        /// <summary>
        /// The key's name, as the action statistics record it.
        /// </summary>
        public static string Name(this AirModelKey key)
        {
            return key.ToString();
        }
    }
}
