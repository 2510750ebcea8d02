/*
 * Resolves friend avatars on one background thread. AddToAvatarQueue accepts only friend devices
 * with an AccountIDEX, enqueues them under a lock on the queue and starts the worker if none is
 * alive. The worker polls the queue forever and, per device, copies a bundled image as a PNG into
 * a per-account Avatar folder, clears a URL starting with "{", or downloads the URL through
 * Helper.SaveImageFromUrl. When it has a result it rewrites UserHeadImageURLEx and raises the
 * static OnAvatarRefresh with a null sender. Exceptions are logged and polling resumes.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Threading;
using quameVik.CoreFoundation;

namespace quameVik.Android;

public class AvatarDownloader
{
    private static Thread _thAvatarDownloader;
    private static Queue<AirDevice> _queueAddDevice = new Queue<AirDevice>();
    private AirFriend _friend;

    public static event EventHandler<EventArgs> OnAvatarRefresh;

    public int AvatarRetryCount = 0;

    public static void AddToAvatarQueue(AirDevice dev)
    {
        if (dev.DeviceType == AirDeviceType.Friend && !String.IsNullOrEmpty(dev.AccountIDEX))
        {
            lock (_queueAddDevice)
            {
                _queueAddDevice.Enqueue(dev);

                // The check and start happen inside the same lock, so two callers cannot both
                // start a worker.
                if (_thAvatarDownloader == null || !_thAvatarDownloader.IsAlive)
                {
                    _thAvatarDownloader = new Thread(ThAvatarDownloader);
                    _thAvatarDownloader.IsBackground = true;
                    _thAvatarDownloader.Start();
                }
            }
        }
    }

    private static void ThAvatarDownloader()
    {
        while (true)
        {
            try
            {
                while (true)
                {
                    AirDevice dev;
                    bool dequeued;
                    // Only the dequeue is locked; file and network work runs outside it, so
                    // callers adding devices are not blocked.
                    lock (_queueAddDevice)
                    {
                        dequeued = _queueAddDevice.Count > 0;
                        dev = dequeued ? _queueAddDevice.Dequeue() : null;
                    }

                    if (dequeued)
                    {
                        if (dev != null)
                        {
                            // Example: "public/static/images/user-head-image/a/b.png" loses its
                            // prefix to "a/b.png", becomes "a_b.png", then the relative path
                            // "resource/user-head-image/public/a_b.png". If that file is missing,
                            // the device is left unchanged and no event is raised.
                            if (dev.UserHeadImageURLEx.Contains("static/images/user-head-image"))
                            {
                                string path = dev.UserHeadImageURLEx;
                                if (path.IndexOf("public/static/images/user-head-image/") == 0)
                                {
                                    path = path.Replace("public/static/images/user-head-image/", "");
                                }

                                path = path.Replace("/", "_");
                                path = Path.Combine("resource/user-head-image/public", path);
                                if (File.Exists(path))
                                {
                                    string resourcePath = path;
                                    // Destination is
                                    // UserDataFolder/PC_ForPersonalFriendSettings/<AccountIDEX>/Avatar,
                                    // created when missing.
                                    path = Path.Combine(Folder.UserDataFolder, "PC_ForPersonalFriendSettings");
                                    path = Path.Combine(path, dev.AccountIDEX);
                                    path = Path.Combine(path, "Avatar");
                                    if (!Directory.Exists(path))
                                    {
                                        Directory.CreateDirectory(path);
                                    }

                                    // A new GUID in the name gives each save its own file; earlier
                                    // files are not removed here. The using declarations dispose
                                    // the stream and bitmap at the end of this if block.
                                    path = Path.Combine(path, dev.AccountIDEX + Guid.NewGuid().ToString() + ".png");
                                    using FileStream fileStream = File.Create(path);
                                    using Bitmap bmpImage = new Bitmap(resourcePath);
                                    // The bundled image is re-encoded as PNG whatever its source
                                    // format.
                                    bmpImage.Save(fileStream, System.Drawing.Imaging.ImageFormat.Png);
                                    dev.UserHeadImageURLEx = path;
                                    OnAvatarRefresh?.Invoke(null, EventArgs.Empty);
                                }
                            }
                            else if (dev.UserHeadImageURLEx.StartsWith("{"))
                            {
                                // A URL starting with "{" is treated as no avatar and cleared.
                                dev.UserHeadImageURLEx = string.Empty;
                                OnAvatarRefresh?.Invoke(null, EventArgs.Empty);
                            }
                            else
                            {
                                string path2 = Folder.UserDataFolder;
                                path2 = Path.Combine(path2, "PC_ForPersonalFriendSettings");
                                path2 = Path.Combine(path2, dev.AccountIDEX);
                                path2 = Path.Combine(path2, "Avatar");
                                if (!Directory.Exists(path2))
                                {
                                    Directory.CreateDirectory(path2);
                                }

                                path2 = Path.Combine(path2, dev.AccountIDEX + Guid.NewGuid().ToString() + ".png");
                                // This stream is handed to Helper.SaveImageFromUrl and not
                                // disposed in this method.
                                FileStream fs = File.Create(path2);
                                Helper.SaveImageFromUrl(dev.UserHeadImageURLEx, fs, delegate(string path)
                                {
                                    // An empty or whitespace result clears the avatar; otherwise
                                    // the returned path replaces the URL. The event is raised in
                                    // both cases.
                                    if (path.IsNullOrWhiteSpace())
                                    {
                                        dev.UserHeadImageURLEx = string.Empty;
                                        OnAvatarRefresh?.Invoke(null, EventArgs.Empty);
                                    }
                                    else
                                    {
                                        dev.UserHeadImageURLEx = path;
                                        OnAvatarRefresh?.Invoke(null, EventArgs.Empty);
                                    }
                                });
                            }
                        }
                    }

                    // Sleeps 10 ms after every pass, even one that handled a device, so at most
                    // about 100 devices are handled per second.
                    Thread.Sleep(10);
                }
            }
            catch (Exception ex)
            {
                // The failing device is not re-queued; the outer loop restarts the inner one, so
                // the thread keeps running.
                Logger.WriteLine(LogType.Debug, ex.ToString());
            }
        }
    }
}
