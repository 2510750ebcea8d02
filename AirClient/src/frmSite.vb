' Shows the single web page given to the constructor in a browser control that the form creates
' itself, and turns a failed load into a retry link. mHasFailed ties the handlers together: the
' error handler sets it and shows lblInfo, a link click clears it and reloads mUrl, and
' DocumentCompleted hides lblInfo only when the flag is clear and the page is not about:blank.
Imports AirDroid_CefSharp.Example
Imports AirClient.Properties
Imports quameVik.CoreFoundation
Imports quameVik.Android

Public Class frmSite
    Inherits AirClient.frmAirBase

    Private WithEvents wbUserCenter As quameVik.Components.tbWebBrowserEx
    Private mLanguage As LanguageInterface
    Private mHasFailed As Boolean
    Private mUrl As String

    ''' <summary>
    ''' Reads ApplicationHelper.CurrentUser afresh on every access rather than keeping a copy on the
    ''' form.
    ''' </summary>
    Private ReadOnly Property mUser As AirUser

        Get

            Return ApplicationHelper.CurrentUser

        End Get

    End Property

    Public Sub New(ByVal mApplication As IApplication, ByVal strUrl As String)
        InitializeComponent()

        Me.mUrl = strUrl

        ' The browser is created and placed on pnlMain before its handlers are attached and before
        ' Url is set, so events from the first navigation reach those handlers.
        Me.InitWebBrowser(wbUserCenter)

        AddHandler wbUserCenter.NavigateError, AddressOf wbNavigate_Error

        AddHandler wbUserCenter.DocumentCompleted, AddressOf wbNavigate_DocumentCompleted

        AddHandler wbUserCenter.Navigating, AddressOf wbChat_Navigating

        Me.wbUserCenter.Url = New Uri(Me.mUrl)

        Me.mLanguage = mApplication.Language
    End Sub

    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)

        MyBase.BeforeFormClose(pblnCancelClose)

        If pblnCancelClose Then

            Return

        End If

    End Sub

    Private Sub InitWebBrowser(ByVal wb As quameVik.Components.tbWebBrowserEx)

        wbUserCenter = New quameVik.Components.tbWebBrowserEx()

        wbUserCenter.Location = New System.Drawing.Point(2, 3)

        wbUserCenter.Name = "wbUserCenter"

        wbUserCenter.Size = New System.Drawing.Size(586, 383)

        wbUserCenter.BackColor = Color.FromArgb(242, 242, 242)

        wbUserCenter.TabIndex = 3

        wbUserCenter.baseUri = WebConfig.WEBSITE_BASE_PATH

        Me.pnlMain.Controls.Add(wbUserCenter)

    End Sub

    Private Sub wbChat_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs)

        ' Cancels any URL that contains "about:" anywhere, which includes about:blank.
        If e.Url.ToString.IndexOf("about:") >= 0 Then

            e.Cancel = True

            Return

        End If

    End Sub

    Private Sub wbNavigate_Error(ByVal sender As Object, ByVal e As quameVik.Components.WebBrowserNavigateErrorEventArgs)

        ' Sets the navigation target to about:blank; DocumentCompleted ignores that URL and
        ' mHasFailed stays set, so the failure label is not hidden by it.
        e.Returned = True

        e.URL = "about:blank"

        ShowFail()

    End Sub

    Private Sub ShowFail()

        Me.mHasFailed = True

        Me.lblInfo.Visible = True

        If Me.mLanguage.InternationalLanguage.Contains("zh-cn") Then

            Me.lblInfo.Text = "{0}".FormatWith("403993".Localizated, "025".Localizated)

        Else

            'Can’t load webpage, do you want to retry again?
            '[403609]
            Me.lblInfo.Text = "403609".Localizated

        End If

        ' Removing the handler before adding it keeps a single subscription, so repeated failures
        ' do not make one click reload the page several times.
        RemoveHandler Me.lblInfo.LinkClicked, AddressOf lblInfo_LinkClicked
        AddHandler Me.lblInfo.LinkClicked, AddressOf lblInfo_LinkClicked

    End Sub

    Private Sub lblInfo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

        ' The flag is cleared before the reload so that DocumentCompleted for the retried page can
        ' hide lblInfo.
        Me.mHasFailed = False

        Me.wbUserCenter.Url = New Uri(Me.mUrl)

    End Sub

    Private Sub GoToStoreWebPage()

    End Sub

    Private Sub wbNavigate_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)

        If Not e.Url.ToString = "about:blank" AndAlso Me.mHasFailed = False Then

            Me.lblInfo.Visible = False

        End If

    End Sub

End Class
