/*
 * Runs the device layer end to end against a local PhoneServer. Each test gets its own copy of the
 * server's data folder, a server on a free loopback port, a logged-in AirSocket and the device
 * R58M12ABCDE, all built in the constructor and torn down in Dispose. The tests check folder
 * listing, SMS sending, call-log reading, dialling, error answers and a server-pushed incoming
 * SMS.
 */
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Newtonsoft.Json.Linq;
using quameVik.Android;
using Xunit;

/// <summary>
/// The device layer against the phone stand-in, started here on a free port with a copy of its sample data.
/// </summary>
public class DeviceLinkTests : IDisposable
{
    /// <summary>
    /// xUnit builds a new instance per test, so each test gets its own GUID-named folder and tests
    /// that write never see each other's changes.
    /// </summary>
    private readonly string mData = Path.Combine(Path.GetTempPath(), "phones-" + Guid.NewGuid());
    private readonly PhoneServer mServer;
    private readonly AirSocket mSocket;
    private readonly AirDevice mDev;

    public DeviceLinkTests()
    {
        string src = Path.Combine(Path.GetDirectoryName(typeof(PhoneServer).Assembly.Location), "data");
        foreach (string f in Directory.GetFiles(src, "*", SearchOption.AllDirectories))
        {
            // GetFiles returns full paths under src, so cutting src off keeps the relative part;
            // for example data/a/b.json becomes mData/a/b.json.
            string to = mData + f.Substring(src.Length);
            Directory.CreateDirectory(Path.GetDirectoryName(to));
            File.Copy(f, to);
        }

        // Binding to port 0 lets the OS pick a free port, and the listener is stopped so
        // PhoneServer can bind that port itself.
        TcpListener l = new TcpListener(IPAddress.Loopback, 0);
        l.Start();
        int port = ((IPEndPoint)l.LocalEndpoint).Port;
        l.Stop();
        mServer = new PhoneServer(port, mData);
        mServer.Start();
        mSocket = new AirSocket("http://127.0.0.1:" + port);
        // Login has to succeed before DeviceController is used, and the nickname check makes setup
        // fail at once if the sample account is missing.
        Assert.Equal("Demo", mSocket.Login("demo@example.com", "demo123").NickName);
        mDev = mSocket.DeviceController.GetDevice("R58M12ABCDE");
    }

    public void Dispose()
    {
        mSocket.Close();
        mServer.Stop();
        // The copied data is deleted last, after the server that reads it has stopped.
        Directory.Delete(mData, true);
    }

    [Fact]
    public void ListsAFolderAndSendsAnSmsThatIsStoredAsSent()
    {
        Assert.Equal(2, mSocket.DeviceController.DeviceCount);
        Assert.Contains("readme.txt", mDev.GetFolder("/Download").Select(e => (string)e["name"]));

        mDev.SendSMS(1, "See you there");

        // Takes the last entry of the SMSMessages array as the message just sent, and SMSType 2 is
        // the value the test expects for a sent message.
        JToken last = JObject.Parse(mDev.GetSMSMessages(1))["SMSMessages"].Last;
        Assert.Equal("See you there", (string)last["Content"]);
        Assert.Equal(2, (int)last["SMSType"]);
    }

    [Fact]
    public void TheCallLogReadsIntoCallInfosAndDiallingAddsAnOutgoingCall()
    {
        // Single throws unless exactly one of the last 10 entries has this number.
        CallInfo missed = mDev.GetCallLog(10).CallInfos.Single(c => c.PhoneNumber == "+15550102");
        Assert.Equal(CallType.CLT_MISSED_INCOMING, missed.CallType);
        Assert.Equal("2", missed.ContactId);
        Assert.Same(mDev, missed.Device);

        // Dials through the raw command path, and the newest log entry, fetched with a count of 1,
        // must then be this outgoing call.
        mDev.CurrentConnection.SendCommand(new CommandCall("+15550123", 0));

        CallInfo newest = mDev.GetCallLog(1).CallInfos[0];
        Assert.Equal("+15550123", newest.PhoneNumber);
        Assert.Equal(CallType.CLT_OUTGOING, newest.CallType);
    }

    [Fact]
    public void AnErrorAnswerReachesTheCaller()
    {
        // An error answer for a missing folder comes back as an exception, while DeleteContact
        // reports its failure by returning false.
        Assert.Throws<InvalidOperationException>(() => mDev.GetFolder("/NoSuchFolder"));
        Assert.False(mDev.DeleteContact("999"));
    }

    [Fact]
    public void AnIncomingSmsIsPushedToTheClient()
    {
        AirEventArgs got = null;
        ManualResetEventSlim arrived = new ManualResetEventSlim();
        // The handler runs on whichever thread delivers the push, so the event both waits for it
        // and hands got over to the test thread.
        mSocket.OnCallBack += (s, e) => { got = e; arrived.Set(); };

        mServer.Incoming("R58M12ABCDE", new JObject { ["type"] = "sms", ["number"] = "+15550102", ["content"] = "Hi" });

        Assert.True(arrived.Wait(10000));
        Assert.Equal(EventType.NewSMS, got.EventType);
        Assert.Same(mDev, got.Device);
        // The pushed SMS also raises the device's unread count to 1.
        Assert.Equal(1, mSocket.DeviceController.GetUnreadMsgCount("R58M12ABCDE"));
    }
}
