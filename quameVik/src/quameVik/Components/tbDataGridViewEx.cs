using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using quameVik.Android;

namespace quameVik.Components
{
    /// <summary>
    /// The program's list grid. Rows are added one by one (InsertRow / RemoveRow, group rows among
    /// them); columns made by CreateColumn may carry a button that raises CellButtonClick; cells
    /// whose value (or column name) has a picture or a button set for it show them. Filter "" marks
    /// the grid that lists all records.
    /// </summary>
    public class tbDataGridViewEx : DataGridView
    {
        private readonly Dictionary<object, tbCellColoredImage> mColoredImages = new Dictionary<object, tbCellColoredImage>();
        private readonly Dictionary<object, tbCellColorButton> mColoredButtons = new Dictionary<object, tbCellColorButton>();
        private int mLayoutSuspends;

        public event EventHandler<CellButtonEventArgs> CellButtonClick;

        public event EventHandler<CellButtonEventArgs> ShowToolTip;

        public event EventHandler LoadFailedButtonClick;

        /// <summary>The button shown when the rows could not be loaded; a click raises LoadFailedButtonClick.</summary>
        public Button mRefreshBtn = new Button { AutoSize = true, Visible = false, Text = "Refresh" };

        public tbDataGridViewEx()
        {
            this.AllowUserToAddRows = false;
            this.AllowUserToDeleteRows = false;
            this.AllowUserToResizeRows = false;
            this.RowHeadersVisible = false;
            this.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            this.BackgroundColor = Color.White;
            this.DoubleBuffered = true;
            mRefreshBtn.Click += (s, e) => { EventHandler handler = LoadFailedButtonClick; if (handler != null) handler((object)DeviceInfo ?? this, e); };
            this.Controls.Add(mRefreshBtn);
        }

        /// <summary>The grid of one device's records (app: the program's shell, unused here): one column, its rows paint themselves.</summary>
        public tbDataGridViewEx(object app, AirDevice dev) : this()
        {
            this.DeviceInfo = dev;
            this.ColumnHeadersVisible = false;
            this.ReadOnly = true;
            this.Columns.Add(new DataGridViewTextBoxColumn { AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill });
        }

        /// <summary>The device whose records the grid lists; it is the sender of LoadFailedButtonClick.</summary>
        public AirDevice DeviceInfo { get; set; }

        public string Filter { get; set; } = "";

        public bool IsAllRecord
        {
            get { return string.IsNullOrEmpty(this.Filter); }
        }

        public bool IsLayoutSuspended
        {
            get { return mLayoutSuspends > 0; }
        }

        public new void SuspendLayout()
        {
            mLayoutSuspends++;
            base.SuspendLayout();
        }

        public new void ResumeLayout()
        {
            if (mLayoutSuspends > 0) mLayoutSuspends--;
            base.ResumeLayout();
        }

        /// <summary>Pixels one turn of the mouse wheel scrolls; 0 keeps the grid's own step.</summary>
        public int ScrollHeight { get; set; }

        public string StoredKey { get; set; }

        public int ColumnIcon { get; private set; } = -1;

        public int ColumnName { get; private set; } = -1;

        /// <summary>Finds the icon and name columns by their names ("icon", "name"); -1 when absent.</summary>
        public void SetColumnIndex()
        {
            this.ColumnIcon = this.Columns.Contains("icon") ? this.Columns["icon"].Index : -1;
            this.ColumnName = this.Columns.Contains("name") ? this.Columns["name"].Index : -1;
        }

        public DataGridViewColumn CreateColumn(Type cellType, string name, string headerText, int width, bool visible = true,
            CellButtonStyle buttonStyle = CellButtonStyle.None, Image buttonImage = null,
            DataGridViewContentAlignment alignment = DataGridViewContentAlignment.MiddleLeft, bool resizable = true,
            bool readOnly = true, bool frozen = false, DataGridViewColumnSortMode sortMode = DataGridViewColumnSortMode.Automatic,
            string dataPropertyName = null)
        {
            DataGridViewColumn column = typeof(DataGridViewColumn).IsAssignableFrom(cellType)
                ? (DataGridViewColumn)Activator.CreateInstance(cellType)
                : new DataGridViewTextBoxColumn { ValueType = cellType };
            column.Name = name;
            column.HeaderText = headerText;
            column.Width = width;
            column.Visible = visible;
            column.DefaultCellStyle.Alignment = alignment;
            column.Resizable = resizable ? DataGridViewTriState.True : DataGridViewTriState.False;
            column.ReadOnly = readOnly;
            column.Frozen = frozen;
            column.SortMode = sortMode;
            if (dataPropertyName != null) column.DataPropertyName = dataPropertyName;
            if (buttonStyle != CellButtonStyle.None)
                column.Tag = new tbCellColorButton { Text = buttonImage == null ? "×" : "", Image = buttonImage, Size = new Size(18, 18), ForeColor = Color.FromArgb(120, 120, 120) };
            return column;
        }

        /// <summary>Draws image in the cells whose value is key, or in every cell of the column named key.</summary>
        public void SetColoredImage(object key, tbCellColoredImage image)
        {
            mColoredImages[key] = image;
            Invalidate();
        }

        /// <summary>Draws button in the cells whose value is state; clicking it raises CellButtonClick.</summary>
        public void SetColoredButtonForState(object state, tbCellColorButton button)
        {
            mColoredButtons[state] = button;
            Invalidate();
        }

        /// <summary>Adds the row at index, giving it cells (and the grid a column) when it has none.</summary>
        public void InsertRow(DataGridViewRow row, int index)
        {
            if (this.ColumnCount == 0) this.Columns.Add(new DataGridViewTextBoxColumn { AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill });
            if (row.Cells.Count == 0) row.CreateCells(this);
            this.Rows.Insert(index, row);
        }

        public void RemoveRow(DataGridViewRow row)
        {
            if (row.DataGridView == this) this.Rows.Remove(row);
        }

        private tbCellColorButton ButtonOf(int columnIndex, int rowIndex)
        {
            if (columnIndex < 0 || rowIndex < 0) return null;
            tbCellColorButton button;
            object value = this.Rows[rowIndex].Cells[columnIndex].Value;
            if (value != null && mColoredButtons.TryGetValue(value, out button)) return button;
            return this.Columns[columnIndex].Tag as tbCellColorButton;
        }

        /// <summary>Where the cell's button sits: at its right end, centred in its height.</summary>
        private Rectangle ButtonBounds(Rectangle cellBounds, tbCellColorButton button)
        {
            return new Rectangle(cellBounds.Right - button.Width - 6, cellBounds.Top + (cellBounds.Height - button.Height) / 2, button.Width, button.Height);
        }

        protected override void OnCellPainting(DataGridViewCellPaintingEventArgs e)
        {
            base.OnCellPainting(e);
            if (e.Handled || e.RowIndex < 0 || e.ColumnIndex < 0) return;
            tbCellColoredImage image;
            if (!(e.Value != null && mColoredImages.TryGetValue(e.Value, out image)) && !mColoredImages.TryGetValue(this.Columns[e.ColumnIndex].Name, out image)) image = null;
            tbCellColorButton button = ButtonOf(e.ColumnIndex, e.RowIndex);
            ProgressBar bar = e.Value as ProgressBar;
            if ((image == null || image.Image == null) && button == null && bar == null) return;

            e.PaintBackground(e.ClipBounds, true);
            Rectangle content = e.CellBounds;
            if (image != null && image.Image != null)
            {
                int frame = e.Value is IConvertible && !(e.Value is string) ? Convert.ToInt32(e.Value) : 0;
                Rectangle source = image.GetSourceRectangle(frame);
                int size = Math.Min(source.Height, content.Height - 4);
                e.Graphics.DrawImage(image.Image, new Rectangle(content.Left + 4, content.Top + (content.Height - size) / 2, size, size), source, GraphicsUnit.Pixel);
                content = new Rectangle(content.Left + size + 8, content.Top, content.Width - size - 8, content.Height);
            }
            if (button != null)
            {
                Rectangle rect = ButtonBounds(e.CellBounds, button);
                if (button.Image != null) e.Graphics.DrawImage(button.Image, rect);
                else TextRenderer.DrawText(e.Graphics, button.Text, button.Font, rect, button.ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
                content.Width = rect.Left - content.Left;
            }
            if (bar != null)
            {
                // A progress bar value is drawn as a bar filled to its value.
                Rectangle frame = new Rectangle(content.Left + 4, content.Top + content.Height / 2 - 5, Math.Max(0, content.Width - 10), 10);
                e.Graphics.DrawRectangle(Pens.Silver, frame);
                e.Graphics.FillRectangle(Brushes.SteelBlue, frame.Left + 1, frame.Top + 1, (frame.Width - 1) * (bar.Value - bar.Minimum) / Math.Max(1, bar.Maximum - bar.Minimum), frame.Height - 1);
                e.Handled = true;
                return;
            }
            bool selected = (e.State & DataGridViewElementStates.Selected) != 0;
            TextRenderer.DrawText(e.Graphics, e.FormattedValue as string, e.CellStyle.Font, content, selected ? e.CellStyle.SelectionForeColor : e.CellStyle.ForeColor,
                TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.Left);
            e.Handled = true;
        }

        protected override void OnCellMouseClick(DataGridViewCellMouseEventArgs e)
        {
            base.OnCellMouseClick(e);
            tbCellColorButton button = ButtonOf(e.ColumnIndex, e.RowIndex);
            if (button == null || e.Button != MouseButtons.Left) return;
            Rectangle cell = GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false);
            Rectangle rect = ButtonBounds(new Rectangle(Point.Empty, cell.Size), button);
            if (!rect.Contains(e.Location)) return;
            EventHandler<CellButtonEventArgs> handler = CellButtonClick;
            if (handler != null) handler(this, new CellButtonEventArgs(e.ColumnIndex, e.RowIndex));
        }

        protected override void OnCellMouseEnter(DataGridViewCellEventArgs e)
        {
            base.OnCellMouseEnter(e);
            EventHandler<CellButtonEventArgs> handler = ShowToolTip;
            if (handler != null) handler(this, new CellButtonEventArgs(e.ColumnIndex, e.RowIndex));
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            int rowHeight = this.RowTemplate.Height;
            if (this.ScrollHeight <= 0 || this.RowCount == 0 || rowHeight <= 0) { base.OnMouseWheel(e); return; }
            int rows = Math.Max(1, this.ScrollHeight / rowHeight) * (e.Delta > 0 ? -1 : 1) * Math.Max(1, Math.Abs(e.Delta) / 120);
            int first = Math.Max(0, Math.Min(this.RowCount - 1, this.FirstDisplayedScrollingRowIndex + rows));
            this.FirstDisplayedScrollingRowIndex = first;
        }
    }
}
