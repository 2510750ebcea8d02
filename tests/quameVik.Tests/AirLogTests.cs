/*
 * Checks that logging with the static decrypt flag on adds one row holding the message.
 */
using quameVik.Android;
using Xunit;

public class AirLogTests
{
    [Fact]
    public void ALogEntryIsStoredInTheLogTableWhenTheLogCanBeDecrypted()
    {
        AirLogDB db = AirLogDB.GetInstance();
        int before = db.GetCount();
        AirLog.mCanDecrypt = true;
        try
        {
            AirLog.Log(AirModelKey.Air2PC, AirLogLevel.Warn, "link lost");
        }
        finally
        {
            // Reset in finally so a throw cannot leave the shared flag on.
            AirLog.mCanDecrypt = false;
        }

        Assert.Equal(before + 1, db.GetCount());
        Assert.Contains("link lost", (string)db.GetAllRow()[before]["Content"]);
    }
}
