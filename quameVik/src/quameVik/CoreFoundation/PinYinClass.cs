/*
 * Holds static readonly tables shared by this partial class; each can be assigned only during
 * static initialization.
 */
using Microsoft.VisualBasic.CompilerServices;

namespace quameVik.CoreFoundation
{
    public sealed partial class PinYinClass
    {
        private static readonly string[] pinYinNames;
        private static readonly int[,] pinYinCodes;
        private static readonly string[] firstLetterTable;
        private static readonly string[] characterTable;
    }
}
