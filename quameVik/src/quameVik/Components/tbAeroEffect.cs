namespace quameVik.Components
{
    /// <summary>Effects laid on a form from outside it.</summary>
    public static class tbAeroEffect
    {
        /// <summary>Shows or hides the form's shadow for now; the form's Shadow setting stays as it is.</summary>
        public static void UpdateShadowVisible(tbBaseGuiForm form, bool visible)
        {
            form.SetShadowVisible(visible && form.Shadow);
        }
    }
}
