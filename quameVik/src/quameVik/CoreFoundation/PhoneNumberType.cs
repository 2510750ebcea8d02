namespace quameVik.CoreFoundation
{
    /// <summary>Labels of a call's number (CallInfo.PsMngrType).</summary>
    public static class PhoneNumberType
    {
        public const string CIPM_TYP_PHONE_SHORT_CODE = "short_code";
    }
}
