using System;
using System.Collections.Generic;
using System.Text.RegularExpressions;

namespace Android.Text;

/// <summary>
/// Finds web addresses in a text, as the phone's own link finder does.
/// </summary>
public static class Util
{
    private static readonly Regex WebUrl = new Regex(@"((\w+://)?([\w-]+\.)+[a-zA-Z]{2,}(:\d+)?(/[^\s]*)?)", RegexOptions.Compiled);

    /// <summary>
    /// Each address found: the address, its start and its length.
    /// </summary>
    public static List<Tuple<string, int, int>> MatchWebUrls(string text)
    {
        var links = new List<Tuple<string, int, int>>();
        foreach (Match m in WebUrl.Matches(text ?? ""))
            links.Add(Tuple.Create(m.Value, m.Index, m.Length));
        return links;
    }
}
