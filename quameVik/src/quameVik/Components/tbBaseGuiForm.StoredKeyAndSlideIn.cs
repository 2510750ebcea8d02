namespace quameVik.Components
{
    public partial class tbBaseGuiForm
    {
        /// <summary>
        /// The key under which the form's own settings are kept (one per device for the transfer lists).
        /// </summary>
        public string StoredKey { get; set; }

        /// <summary>
        /// The side of its owner the form comes in from.
        /// </summary>
        public tbSlideInFrom SlideInFrom { get; set; }
    }

    public enum tbSlideInFrom
    {
        None,
        Left,
        Right,
        Top,
        Bottom
    }
}
