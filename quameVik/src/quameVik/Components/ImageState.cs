namespace quameVik.Components
{
    /// <summary>
    /// How a control lays out its state images: Normal/Default take the first picture, Linear and
    /// Visible cut the picture into equal state frames side by side, None draws no image.
    /// </summary>
    public enum ImageState
    {
        Normal,
        Default,
        None,
        Linear,
        Visible,
        Focus,
        Nomal
    }
}
