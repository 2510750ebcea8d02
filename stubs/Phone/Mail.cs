// Stand-in for a mail (SMTP) server: it takes the mail that "Send by email" sends to 127.0.0.1:<port>
// and stores each one as it came (headers, body and attachments) in a .eml file of its folder.
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

public class MailServer
{
    private static readonly Encoding Latin1 = Encoding.GetEncoding(28591); // keeps every byte as it came
    private readonly TcpListener mListener;
    private readonly string mFolder;
    private int mSeq;

    public MailServer(int port, string folder)
    {
        mListener = new TcpListener(IPAddress.Loopback, port);
        mFolder = folder;
    }

    public void Start()
    {
        Directory.CreateDirectory(mFolder);
        mListener.Start();
        new Thread(() =>
        {
            try
            {
                while (true)
                {
                    TcpClient client = mListener.AcceptTcpClient();
                    ThreadPool.QueueUserWorkItem(_ => Talk(client));
                }
            }
            catch (Exception ex) when (ex is SocketException || ex is ObjectDisposedException)
            {
                // stopped
            }
        }) { IsBackground = true }.Start();
    }

    public void Stop()
    {
        mListener.Stop();
    }

    /// <summary>
    /// One SMTP session: greetings, sender and recipients are taken as they come; DATA up to the lone "." is one mail.
    /// </summary>
    private void Talk(TcpClient client)
    {
        using (client)
        {
            try
            {
                NetworkStream ns = client.GetStream();
                StreamReader reader = new StreamReader(ns, Latin1);
                StreamWriter writer = new StreamWriter(ns, Latin1) { AutoFlush = true, NewLine = "\r\n" };
                writer.WriteLine("220 127.0.0.1 mail stand-in");
                StringBuilder mail = null;
                string line;
                while ((line = reader.ReadLine()) != null)
                {
                    if (mail == null)
                    {
                        string cmd = line.Length > 4 ? line.Substring(0, 4).ToUpperInvariant() : line.ToUpperInvariant();
                        if (cmd == "DATA")
                        {
                            mail = new StringBuilder();
                        }

                        writer.WriteLine(cmd == "DATA" ? "354 End data with <CR><LF>.<CR><LF>" : cmd == "QUIT" ? "221 Bye" : "250 OK");
                        if (cmd == "QUIT")
                        {
                            return;
                        }
                    }
                    else if (line == ".")
                    {
                        File.WriteAllText(Path.Combine(mFolder, DateTime.Now.ToString("yyyyMMdd-HHmmss-") + Interlocked.Increment(ref mSeq) + ".eml"), mail.ToString(), Latin1);
                        mail = null;
                        writer.WriteLine("250 OK: stored");
                    }
                    else
                    {
                        mail.Append(line.StartsWith(".") ? line.Substring(1) : line).Append("\r\n");
                    }
                }
            }
            catch (IOException)
            {
                // the client went away
            }
        }
    }
}
