namespace quameVik.CoreFoundation
{
    public static class ConstValue
    {
        /// <summary>The label of a work number, as the phone names its number types (Android's type 3).</summary>
        public const string ADDRESSBOOK_PHONE_PERSONAL_WORK = "phone_type_3";
    }
}
