using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.Windows.Forms;

namespace quameVik.Components
{
    [DesignerGenerated()]
    public partial class tbVolumeControl : UserControl
    {

        // UserControl 重写释放以清理组件列表。
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // 必需的设计器变量。
        private System.ComponentModel.IContainer components;

        // 注意: 以下过程是 Windows 窗体设计器所必需的
        // 可以使用 Windows 窗体设计器修改此过程。  
        // 不要使用代码编辑器修改它。
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
        }

        internal virtual PictureBox VolumeMin { get; set; }
        internal virtual PictureBox VolumeMax { get; set; }
        internal virtual tbPictureBox TbSlider { get; set; }
        internal virtual tbButton SliderPin { get; set; }
    }
}
