using Newtonsoft.Json.Linq;

namespace quameVik.Android
{
    /// <summary>
    /// One entry of a folder on the phone, as AirDevice.GetFolder lists it.
    /// </summary>
    public class AndroidFileEntry
    {
        public string Name { get; set; }
        public string FullName { get; set; }
        public bool IsDirectory { get; set; }
        public long Length { get; set; }
        public long ModifyTime { get; set; }

        public AndroidFileEntry(string folder, JObject jo)
        {
            Name = (string)jo["name"];
            FullName = folder.TrimEnd('/') + "/" + Name;
            IsDirectory = (bool?)jo["dir"] ?? false;
            Length = (long?)jo["size"] ?? 0;
            ModifyTime = (long?)jo["time"] ?? 0;
        }
    }
}
