using System.Collections.Generic;
using quameVik.CoreFoundation;

namespace quameVik.Android
{
    /// <summary>
    /// 短信群组结果
    /// </summary>
    public class AirSMSGroupResult : ExecuteResult
    {

        /// <summary>
        /// 结果个数
        /// </summary>
        public int Count { get; set; }

        /// <summary>
        /// 总数
        /// </summary>
        public int Total { get; set; }

        /// <summary>
        /// 查询最小的信息时间
        /// </summary>
        public long MinTimestamp { get; set; }

        /// <summary>
        /// 短信列表
        /// </summary>
        public List<AirSMSGroup> ListSMSGroup { get; set; }

        /// <summary>
        /// Inherits Code, Message and Result from ExecuteResult. Count is the number of groups in
        /// this page, while Total is the full count.
        /// </summary>
        public static AirSMSGroupResult ParseSMSGroupResult(string strJson)
        {
            return null;
        }
    }
}
