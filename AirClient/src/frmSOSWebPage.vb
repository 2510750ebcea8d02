' Shows a web page for a URL in an embedded Chromium (CEF) browser, with back, forward and refresh
' buttons and an overlay panel for loading and failure states. The constructor logs an event, sets
' up CEF, stores the URL, starts a POST navigation, shows the loading overlay and then attaches
' the browser event handlers. Navigating shows the refresh button and LoadingStateChanged hides it
' when loading ends; LoadingStateChanged also syncs back/forward enablement. DocumentCompleted
' hides the overlay, while LoadError shows the failure overlay, whose link retries the navigation.
' The mHasFailed flag is shared by the error handler, DocumentCompleted and the retry path.
Imports System.Threading
Imports Helper
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.CoreFoundation
Imports quameVik_CefSharp.WinForms
Imports quameVik_CefSharp

Public Class frmSOSWebPage
    Inherits tbBaseGuiForm

    Dim mApplication As IApplication
    Dim mLanguage As LanguageInterface
    ''' <summary>
    ''' Set by a load error with any code but -3, read by DocumentCompleted and cleared on retry.
    ''' </summary>
    Dim mHasFailed As Boolean
    Dim mHasSuccess As Boolean
    Dim mUrl As String
    ''' <summary>
    ''' Shared, so every instance logs the same value; it is appended as-is to the logged text, so
    ''' the default logs as 0.
    ''' </summary>
    Public Shared StartTime As Long = 0
    Public Shared HasPostStat As Boolean = False
    Public ShareCode As String
#Region " 初始化函数 "
    Sub New(ByVal strUrl As String)
        MyBase.New()
        modMain.SendLogToUmengServer("Ga("""",""notifyEvent"",""OpenSNSWebPage"",""Mobile""," & frmSOSWebPage.StartTime & ",true);")
        InitializeComponent()
        ' The browser is set up before mUrl is assigned and before navigation starts in
        ' GoToSNSWebPage.
        InitWebBrowser(wbFeedback)
        mUrl = strUrl
        mApplication = ConstructorData.sApplication
        mLanguage = ConstructorData.sLanguage
        GoToSNSWebPage()
        ShowLoading()
        AddHandler wbFeedback.NavigatingHandler, AddressOf wbNavigate_Navigating
        AddHandler wbFeedback.DocumentCompleted, AddressOf wbNavigate_DocumentCompleted
        AddHandler wbFeedback.LoadError, AddressOf wbNavigate_Error
        AddHandler wbFeedback.LoadingStateChanged, AddressOf wbNavigate_LoadingStateChanged
        AddHandler wbFeedback.NewMessage, AddressOf WebBrowser_NewMessage
    End Sub
    Protected Overrides Sub InitControls()
        ' Each button keeps its localized caption in Tag; the texts come from mLanguage, which the
        ' constructor assigns.
        btnBack.Tag = mLanguage.GetString("OBTN_BACK")
        btnForward.Tag = mLanguage.GetString("OBTN_FORWARD")
        btnRefresh.Tag = mLanguage.GetString("OBTN_REFRESH")
#Region " 设置按钮颜色 "
        btnBack.HoverColor = Color.FromArgb(0, 179, 255)
        btnBack.PressColor = Color.FromArgb(0, 168, 255)
        btnBack.TextColor = Color.FromArgb(255, 255, 255)
        btnBack.TextDisabledColor = Color.FromArgb(160, 160, 160)

        btnForward.HoverColor = Color.FromArgb(0, 179, 255)
        btnForward.PressColor = Color.FromArgb(0, 168, 255)
        btnForward.TextColor = Color.FromArgb(255, 255, 255)
        btnForward.TextDisabledColor = Color.FromArgb(160, 160, 160)

        btnRefresh.HoverColor = Color.FromArgb(0, 179, 255)
        btnRefresh.PressColor = Color.FromArgb(0, 168, 255)
        btnRefresh.TextColor = Color.FromArgb(255, 255, 255)
        btnRefresh.TextDisabledColor = Color.FromArgb(160, 160, 160)

        AddHandler lblInfo.LinkClicked, AddressOf lblInfo_LinkClicked
#End Region

    End Sub
    Private Sub InitWebBrowser(ByVal wb As BrowserTabUserControl)
#Region " 配置webbrowser的cookie "
        Dim settings As New CefSettings()
        ' Cache and user data share one folder under the user's app data, and persisted session
        ' cookies keep logins between runs.
        settings.CachePath = OriginStartup.m_strAppDataOfUserPath & "\Web_Cache"
        settings.UserDataPath = OriginStartup.m_strAppDataOfUserPath & "\Web_Cache"
        settings.PersistSessionCookies = True
        settings.PersistUserPreferences = True
#End Region
        settings.LocalesDirPath = CefLibraryHandle.ExecutingDirectory & "\locales"
        settings.LogFile = ""
        ' GPU is disabled and the popup-blocking switch is passed with an empty value.
        settings.CefCommandLineArgs.Add("disable-gpu", "1")
        settings.CefCommandLineArgs.Add("disable-popup-blocking", "")
        'Initialize cef with the provided settings
        If (Cef.IsInitialized = False) Then
            Cef.Initialize(settings)
        End If
        Cef.EnableHighDPISupport()
        wb.Init()
        wb.tabControl_TabIndexChanged(Nothing, Nothing)
    End Sub
    Private Sub btnclose_Click(sender As Object, e As EventArgs)
        Me.Dispose()
    End Sub
    Private Sub frmHomepage_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Centers the label; e.g. client width 800 and label width 200 give Left = (800 - 200) \ 2
        ' = 300.
        lblInfo.Left = (Me.ClientSize.Width - lblInfo.Width) \ 2
    End Sub

    Private Sub wbNavigate_DocumentCompleted(sender As Object, e As WebNavigatedEventArgs)
        pnlContainer.Visible = False
        wbFeedback.Visible = True
        wbFeedback.tabControl_TabIndexChanged(Nothing, Nothing)
        ' After an earlier failure, the status label is hidden as well once a document completes.
        If mHasFailed Then
            lblInfo.Visible = False
        End If
    End Sub

    Private Sub wbNavigate_Navigating(sender As Object, e As WebNavigatingEventArgs)
        btnRefresh.Visible = True
    End Sub
    Private Sub wbNavigate_LoadingStateChanged(sender As Object, e As LoadingStateChangedEventArgs)
        ' Back/forward states are read only once the browser exists and has a non-empty address.
        If wbFeedback.IsBrowserInitialized AndAlso Me.wbFeedback.AddressBarUrl <> "" Then
            btnBack.Enabled = wbFeedback.CanGoBack
            btnForward.Enabled = wbFeedback.CanGoForward
        End If
        If Not e.IsLoading Then
            btnRefresh.Visible = False
        End If
    End Sub
    Private Sub WebBrowser_NewMessage(sender As Object, message As String)
    End Sub
    Private Sub AutoLogin(handler As ParameterizedThreadStart, objParas As Object)
    End Sub
    Private Sub AutoLoginManageAccount(objObject As Object)
    End Sub
    Private Sub wbNavigate_Error(sender As Object, e As LoadErrorEventArgs)
        ' Code -3 still shows the failure overlay but leaves mHasFailed unchanged.
        If e.ErrorCode <> -3 Then
            mHasFailed = True
        End If
        ShowFail()
    End Sub

    Public Sub GoToSNSWebPage()
        ' Each call, including retries, sends the same mUrl as a POST.
        wbFeedback.NavigateWithPost(mUrl)
    End Sub
    Private Sub ShowLoading()
        picIcon.Visible = True
        lblInfo.Visible = True
        pnlContainer.Visible = True
        picIcon.Image = My.Resources.welcome
        lblInfo.Text = mLanguage.GetString("SNS_LOADING_WEB")
    End Sub
    Private Sub ShowFail()
        picIcon.Visible = True
        lblInfo.Visible = True
        pnlContainer.Visible = True
        picIcon.Image = My.Resources.sns_load_error
        lblInfo.Text = mLanguage.GetString("SNS_LOADING_FAIL")
    End Sub
    ''' <summary>
    ''' Retry from the failure overlay: clears the flag, navigates again, then switches the overlay
    ''' back to the loading image and text.
    ''' </summary>
    Private Sub lblInfo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        OnUserInfoRefresh()
        Me.ShowLoading()
    End Sub
#End Region

    Private Sub OnUserInfoRefresh()
        mHasFailed = False
        GoToSNSWebPage()
    End Sub


    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        wbFeedback.cefPanel.BrowserRef.GoBack()
    End Sub

    Private Sub btnForward_Click(sender As Object, e As EventArgs) Handles btnForward.Click
        wbFeedback.cefPanel.BrowserRef.GoForward()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        wbFeedback.RefreshWeb()
    End Sub

    Private Sub frmFeedback_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If Not wbFeedback Is Nothing AndAlso wbFeedback.cefPanel IsNot Nothing AndAlso wbFeedback.cefPanel.BrowserRef IsNot Nothing Then
            ' Raises the off-screen render rate to 60 frames per second, only when the browser
            ' object already exists at the time the form is shown.
            wbFeedback.cefPanel.BrowserRef.GetHost().WindowlessFrameRate = 60
        End If
    End Sub

End Class
