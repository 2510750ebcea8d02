''' <summary>
''' Dialog showing a guide image with caller-supplied texts; the accept button opens a web page and
''' stores a setting, cancel only closes, and both buttons stay aligned to the right edge.
''' </summary>
Public Class frmSendMailGuide
    Inherits frmAirBase
    Sub New(strTitle As String, strDetail As String, strTryNow As String, strNoHint As String)
        InitializeComponent()
        Me.picGuide.Image = My.Resources.TransferScreenCover
        Me.lnkTilte.Text = strTitle
        Me.lnkDetail.Text = strDetail
        Me.btnUseNow.Text = strTryNow
        Me.btnCancel.Text = strNoHint
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        FlatAeroClick(btnCancel)
        Me.Close()
    End Sub

    Private Sub btnUseNow_Click(sender As Object, e As EventArgs) Handles btnUseNow.Click
        FlatAeroClick(btnUseNow)
        Helper.OpenWebPage(Tong.Methods.Web.GuideAirMail)
        ' The setting is written only on this path, never on cancel.
        SettingsManager.SaveSettings(SettingsManager.ConfigNames.SessionNotShowSendMailGuideDialog, "1")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Also handles Load, so the layout applies before any resize.
    ''' </summary>
    Private Sub frmSendMailGuide_Resize(sender As Object, e As EventArgs) Handles Me.Resize, Me.Load

        ' Keeps a 20-pixel right margin, e.g. client width 400 and button width 100 give Left 280.
        Me.btnUseNow.Left = Me.ClientSize.Width - Me.btnUseNow.Width - 20
        Me.btnCancel.Left = Me.btnUseNow.Left
    End Sub
End Class
