''' <summary>
''' The premium page of an account. Purchases are not served here: it only tells that the account
''' is a free one.
''' </summary>
Public Class frmUpgrade
    Inherits frmAirBase

    Public Sub New(dev As AirDevice, strUserName As String)
        MyBase.New()
        mDev = dev
        Me.Controls.Add(New Label() With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                          .Text = String.Format(TextManager.Instance.APP_TEXT("UPGRADE_FREE_ACCOUNT"), strUserName)})
    End Sub

End Class
