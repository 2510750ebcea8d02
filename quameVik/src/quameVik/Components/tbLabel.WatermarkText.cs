namespace quameVik.Components
{
    public partial class tbLabel
    {
        /// <summary>The prompt an empty list shows: the label's text.</summary>
        public string WatermarkText { get { return Text; } set { Text = value; } }
    }
}
