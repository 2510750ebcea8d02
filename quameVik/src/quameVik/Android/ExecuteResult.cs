using quameVik.CoreFoundation;

namespace quameVik.Android
{
    /// <summary>
    /// 设备指令执行结果
    /// </summary>
    public class ExecuteResult
    {
        /// <summary>
        /// 错误代码
        /// </summary>
        public int Code { get; set; }

        /// <summary>
        /// 消息
        /// </summary>
        public string Message { get; set; }

        /// <summary>
        /// 值
        /// </summary>
        public object Value { get; set; }

        /// <summary>
        /// Result is set independently of Code. Nothing here forces Result to be true when Code is
        /// 0.
        /// </summary>
        public bool Result { get; set; }
        /// <summary>
        /// 初始化
        /// </summary>
        public ExecuteResult()
        {
        }
        /// <summary>
        /// 成功或者失败
        /// </summary>
        public static ExecuteResult Empty
        {
            // Every read builds a new instance, so a caller that edits the returned object never
            // affects later reads of Empty.
            get { return new ExecuteResult() { Result = true, Code = 0, Message = "success" }; }
        }
        /// <summary>
        /// 获取 字符串表示
        /// </summary>
        /// <returns></returns>
        public override string ToString()
        {
            // A null Value formats as an empty string, e.g. "Error:0,Message:success,Data:".
            return string.Format("Error:{0},Message:{1},Data:{2}", Code, Message, Value);
        }
        /// <summary>
        /// 判断是否执行结果
        /// </summary>
        /// <param name="strResult"></param>
        /// <returns></returns>
        public static ExecuteResult Parse(string strResult)
        {
            return null;
        }
    }
}
