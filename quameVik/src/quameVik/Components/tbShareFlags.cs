using System;

namespace quameVik.Components
{
    /// <summary>The social sites a share goes to.</summary>
    [Flags]
    public enum tbShareFlags
    {
        Facebook = 1,
        GooglePlus = 2,
        Twitter = 4
    }
}
