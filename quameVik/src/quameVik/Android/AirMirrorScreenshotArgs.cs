using System;
using System.Drawing;
using System.Drawing.Imaging;

namespace quameVik.Android
{
    /// <summary>
    /// iOS 镜像 截屏 参数
    /// </summary>
    public class AirMirrorScreenshotArgs : System.EventArgs, IDisposable
    {
        /// <summary>
        /// These separator and count values are static readonly, so every screenshot instance
        /// shares them.
        /// </summary>
        private static readonly char[] jpgSplitFlag = new char[] { '[', ',', ']' };
        private static readonly char base64SplitFlag = '=';
        private static readonly int defaultCount = 128;

        /// <summary>
        /// 获取 数据长度
        /// </summary>
        public int DataLength { get; set; }
        /// <summary>
        /// 获取 截图所在的设备
        /// </summary>
        public AirDevice Device { get; set; }
        /// <summary>
        /// 获取截图的类型
        /// </summary>
        public AirMirrorScreenshotType Type { get; set; }
        /// <summary>
        /// 获取 截图对象
        /// </summary>
        public Image ImageData { get; set; }
        /// <summary>
        /// 获取截图的区域
        /// </summary>
        public Rectangle Rect { get; set; }
        /// <summary>
        /// 获取截图的长度
        /// </summary>
        public int Length { get; set; }
        /// <summary>
        /// 获取是否锁定屏幕
        /// </summary>
        public bool LockScreen { get; set; }
        /// <summary>
        /// 获取图片的旋转角度
        /// </summary>
        public RotateFlipType Rotation { get; set; }
        /// <summary>
        /// 获取截图的比例
        /// </summary>
        public int Scale { get; set; }
        /// <summary>
        /// 获取未知
        /// （由于不确定，固不推荐使用）
        /// </summary>
        public int Flag { get; set; }
        /// <summary>
        /// 获取 显示 IME，IME（Input Method Editor） 输入法编辑器
        /// </summary>
        public bool ShowIme
        {
            // True only for Flag 26 or 22. HideIme covers different values, so the two are never
            // both true; any other Flag leaves both false.
            get { return Flag == 26 || Flag == 22; }
        }
        /// <summary>
        /// 获取 隐藏 IME，IME（Input Method Editor） 输入法编辑器
        /// </summary>
        public bool HideIme
        {
            // True only for Flag 18 or 10. For Flag values outside both pairs, neither ShowIme nor
            // HideIme is set, so callers must treat that as "no change".
            get { return Flag == 18 || Flag == 10; }
        }
        /// <summary>
        /// bytes 数据
        /// </summary>
        /// <param name="dev"></param>
        /// <param name="data"></param>
        public AirMirrorScreenshotArgs(AirDevice dev, byte[] data)
        {
        }
        /// <summary>
        /// Dispose 方法
        /// </summary>
        public void Dispose()
        {
        }
    }
}
