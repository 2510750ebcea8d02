using System.Text.RegularExpressions;

namespace quameVik.CoreFoundation
{
    public partial class DragDropHelper
    {
        /// <summary>
        /// The first &lt;url&gt; of a library description file: a folder path or
        /// "knownfolder:{guid}"; "" when it has none.
        /// </summary>
        private static string SearchXml(string content)
        {
            Match match = Regex.Match(content, "<url>(.*?)</url>", RegexOptions.IgnoreCase | RegexOptions.Singleline);
            return match.Success ? match.Groups[1].Value.Trim() : string.Empty;
        }
    }
}
