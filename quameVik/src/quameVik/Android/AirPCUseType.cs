namespace quameVik.Android
{
    /// <summary>
    /// 和手机连接的功能类型
    /// </summary>
    public enum AirPCUseType
    {
        /// <summary>
        /// 10 is the only named value. Any other number cast to this type is valid C# but has no
        /// name.
        /// </summary>
        AirCloud = 10
    }
}
