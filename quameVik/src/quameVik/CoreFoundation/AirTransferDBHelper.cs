using System.Collections.Generic;
using System.Linq;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The transfer tasks of the nearby transfer list: those the download manager holds, in queue order.
    /// </summary>
    public class AirTransferDBHelper
    {
        public List<MultiThreadDownloadItem> GetAll()
        {
            return MultiThreadDownload.GetInstance().mListItem.Select(args => args.Value).ToList();
        }
    }
}
