using System.Resources;

namespace CoreResourceCenter
{
    /// <summary>
    /// The library's embedded resources (e.g. the URL tables "PreferenceSettingsFile-lang" that
    /// WebUrl reads). They are not part of this source: the manager finds none.
    /// </summary>
    public static class ResourceCenter
    {
        public static ResourceManager ResourceManager { get; } = new ResourceManager("CoreResourceCenter.ResourceCenter", typeof(ResourceCenter).Assembly);
    }
}
