/*
 * Holds a volume value kept within 0–100 and a button spacing value; neither setter does anything
 * beyond storing the value.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace quameVik.Components
{
    public partial class tbVolumeControl : UserControl
    {
        private int mVolumeValue;
        private int mButtonSpace;

        public tbVolumeControl()
        {
            InitializeComponent();
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Description("获取或设置音量的大小，最小值为0，最大值为100")]
        public int VolumeValue
        {
            get { return mVolumeValue; }
            // Out-of-range input is clamped, e.g. 150 becomes 100 and -5 becomes 0.
            set { mVolumeValue = Math.Max(0, Math.Min(100, value)); }
        }

        [Description("获取或设置按钮之间的距离")]
        public int ButtonSpace
        {
            get { return mButtonSpace; }
            // Stored as given with no range check, so negative values are kept.
            set { mButtonSpace = value; }
        }
    }
}
