namespace quameVik.Components
{
    public partial class tbPanel
    {
        /// <summary>Whether the panel paints through a buffer; the pages' designers set it.</summary>
        public new bool DoubleBuffered
        {
            get { return base.DoubleBuffered; }
            set { base.DoubleBuffered = value; }
        }
    }
}
