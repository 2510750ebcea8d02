using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>A context menu that paints the item under the mouse in SelectedBackColor / SelectedForeColor.</summary>
    public class tbContextMenuStrip : ContextMenuStrip
    {
        public tbContextMenuStrip()
        {
            this.Renderer = new SelectionRenderer(this);
        }

        public tbContextMenuStrip(IContainer container) : base(container)
        {
            this.Renderer = new SelectionRenderer(this);
        }

        public Color SelectedBackColor { get; set; } = Color.FromArgb(229, 243, 255);

        public Color SelectedForeColor { get; set; } = Color.FromArgb(75, 75, 75);

        public MenuStrip MenuStrip { get; set; }

        public string OptionText { get; set; }

        private class SelectionRenderer : ToolStripProfessionalRenderer
        {
            private readonly tbContextMenuStrip mOwner;

            public SelectionRenderer(tbContextMenuStrip owner)
            {
                mOwner = owner;
            }

            protected override void OnRenderMenuItemBackground(ToolStripItemRenderEventArgs e)
            {
                if (!e.Item.Selected || !e.Item.Enabled) { base.OnRenderMenuItemBackground(e); return; }
                using (SolidBrush brush = new SolidBrush(mOwner.SelectedBackColor))
                    e.Graphics.FillRectangle(brush, new Rectangle(Point.Empty, e.Item.Size));
            }

            protected override void OnRenderItemText(ToolStripItemTextRenderEventArgs e)
            {
                if (e.Item.Selected && e.Item.Enabled) e.TextColor = mOwner.SelectedForeColor;
                base.OnRenderItemText(e);
            }
        }
    }
}
