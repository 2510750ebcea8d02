/*
 * Serves 200000 seeded random bytes from a one-shot HttpListener on a free loopback port and
 * downloads them with a two-thread MultiThreadDownload manager. It then checks the Downloaded
 * event's ID, the item's final InstallState and that the saved file matches the body byte for
 * byte.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Threading;
using quameVik.CoreFoundation;
using Xunit;

namespace quameVik.Tests
{
    public class MultiThreadDownloadTests
    {
        [Fact]
        public void DownloadsTheServedBytesAndRaisesDownloaded()
        {
            byte[] body = new byte[200000];
            // Seed 7 makes the body the same on every run.
            new Random(7).NextBytes(body);
            var probe = new System.Net.Sockets.TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            // The server thread answers a single request and sets ContentLength64 so the client
            // knows the full size; as a background thread it does not keep the process alive.
            new Thread(() =>
            {
                var context = listener.GetContext();
                context.Response.ContentLength64 = body.Length;
                context.Response.OutputStream.Write(body, 0, body.Length);
                context.Response.Close();
            }) { IsBackground = true }.Start();

            // A new GUID-named folder keeps the target path unused by earlier runs.
            string target = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "file.bin");
            var manager = MultiThreadDownloadHelper.DefaultManager<MultiThreadDownload>(2);
            var done = new ManualResetEventSlim();
            MultiThreadDownloadCompletedEventArgs completed = null;
            // Downloaded is raised off the test thread, so done is used to wait for it for up to
            // 20 seconds.
            manager.Downloaded += (s, e) => { completed = e; done.Set(); };
            var item = new MultiThreadDownloadItemInfo("http://127.0.0.1:" + port + "/file.bin", target);
            manager.Add(new List<MultiThreadDownloadItemInfo> { item });

            Assert.True(done.Wait(TimeSpan.FromSeconds(20)));
            listener.Stop();
            Assert.Equal(item.TaskGuid, completed.ID);
            Assert.Equal(InstallState.Succeed, item.InstallState);
            Assert.Equal(body, File.ReadAllBytes(target));
        }
    }
}
