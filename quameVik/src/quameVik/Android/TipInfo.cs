namespace quameVik.Android;

/// <summary>A tip that a mirroring window sends on to its host (frmVNC.TipSent).</summary>
public class TipInfo
{
}
