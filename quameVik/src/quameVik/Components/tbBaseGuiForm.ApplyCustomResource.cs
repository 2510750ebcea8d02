namespace quameVik.Components
{
    public partial class tbBaseGuiForm
    {
        /// <summary>
        /// Applies the form's texts and pictures again (SetInterface) after a view has changed.
        /// </summary>
        protected void ApplyCustomResource()
        {
            SetInterface();
            Invalidate(true);
        }
    }
}
