using System.IO;
using quameVik.CoreFoundation;

namespace quameVik.Android;

/// <summary>
/// Where the program's outside components keep their files.
/// </summary>
public static class DependencyManager
{
    /// <summary>The folder of the spelling checker (Hunspell) and its dictionaries.</summary>
    public static string GetHunspellDllDirectory()
    {
        return Path.Combine(Folder.AppFolder, "Hunspell");
    }
}
