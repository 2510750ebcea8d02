' A borderless window hosts an embedded browser control that shows the local games.html page from
' the application's Resources folder. InitControls first sets the localized title, then enables
' dragging, then creates the browser, wires its events and starts the first navigation. A load
' error sets a failure flag and turns lblInfo into a link. Clicking that link hides the label and
' navigates the browser again. The form's own mouse handlers let the user drag the window, because
' it has no title bar.
Imports System.Threading
Imports quameVik.Components
Imports quameVik.CoreFoundation
Imports quameVik_CefSharp.WinForms
Imports quameVik_CefSharp

Public Class frmGames : Inherits frmAirBase

    ''' <summary>
    ''' Stays Nothing until InitWebBrowser runs from InitControls; its handlers are attached with
    ''' AddHandler, not Handles clauses.
    ''' </summary>
    Private WithEvents wbFeedback As BrowserTabUserControl
    Private mApplication As IApplication

    Private mLanguage As LanguageInterface

    ''' <summary>
    ''' Only ever set to True, by a load error, so after the first failure the navigated handler no
    ''' longer touches the progress display.
    ''' </summary>
    Private mHasFailed As Boolean
    ''' <summary>
    ''' The press point in form client coordinates; it is reset to Point.Empty on release.
    ''' </summary>
    Private pnMouseDown As Point
    Public Sub New(application As IApplication)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        mApplication = application
        mLanguage = LanguageInterface.GetInstance()
    End Sub
    Protected Overrides Sub InitControls()
        MyBase.InitControls()
        ' With no border there is no title bar, so InitMouseMove supplies the way to move the
        ' window.
        Me.FormBorderStyle = FormBorderStyle.None
        InitMouseMove()
        Me.Text = mLanguage(LKS.Games_title)
        Me.lblBack.Text = mLanguage(LKS.Games_title)
        Me.InitWebBrowser()
    End Sub

    Private Sub InitWebBrowser()
        wbFeedback = New BrowserTabUserControl
        wbFeedback.Dock = DockStyle.Fill
        wbFeedback.WebUseParams = False
        pnlContainer.Controls.Add(wbFeedback)
        pnlContainer.BringToFront()
        AddHandler wbFeedback.Shown, AddressOf frmFeedback_Shown
        ' Back always reloads the local games page instead of stepping through browser history.
        AddHandler wbFeedback.GoBackButtonClick,
            Sub()
                wbFeedback.Navigate($"file:///{My.Application.Info.DirectoryPath}\Resources\games.html")

            End Sub
        AddHandler wbFeedback.RefreshButtonClick, AddressOf btnReload_Click
        AddHandler wbFeedback.BrowserNavigated, AddressOf wbNavigate_DocumentCompleted
        AddHandler wbFeedback.NewMessage, AddressOf WebBrowser_NewMessage
        AddHandler wbFeedback.BrowserNavigating, AddressOf wbNavigate_Navigating
        AddHandler wbFeedback.BrowserLoadError, AddressOf wbNavigate_Error

        ' Every handler is attached before this first navigation, so events from the initial load
        ' are caught.
        wbFeedback.Navigate($"file:///{My.Application.Info.DirectoryPath}\Resources\games.html")
    End Sub

    Private Sub frmFeedback_Shown(sender As Object, e As EventArgs)
        ShowLoading()
    End Sub


    Private Sub btnReload_Click(sender As Object, e As EventArgs)
        ShowLoading()
    End Sub


    Private Sub btnBack_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub wbNavigate_DocumentCompleted(sender As Object, e As WebNavigatedEventArgs)
#If DEBUG Then
        wbFeedback.WebBrowser.ShowDevTools()
#End If
        If (mHasFailed) Then Exit Sub
        ' A URL containing "EntryPass" sets progress to 6 and leaves it open; any other page jumps
        ' to 100 and closes it.
        If e.Url.Contains("EntryPass") Then
            wbFeedback.WebBrowser.DisplayProgress(6, WebBrowserProgressStyle.TopMost)
        Else
            wbFeedback.WebBrowser.DisplayProgress(100, WebBrowserProgressStyle.TopMost)
            wbFeedback.WebBrowser.CloseProgress()
        End If
    End Sub

    Private Sub WebBrowser_NewMessage(sender As Object, message As String)

    End Sub


    ''' <summary>
    ''' The handler runs on a new thread with objParas as its argument, so it is off the UI thread.
    ''' </summary>
    Private Sub AutoLogin(handler As ParameterizedThreadStart, objParas As Object)
        Dim thread = New Thread(handler)
        thread.Start(objParas)
    End Sub

    Private Sub AutoLoginManageAccount(objObject As Object)
        Const js = "javascript:trySubmitForm();"
        ' Queues the script in the browser without waiting for its result.
        wbFeedback.WebBrowser.ExecuteScriptAsync(js)
    End Sub

    Private Sub wbNavigate_Navigating(sender As Object, e As WebNavigatingEventArgs)

    End Sub

    Private Sub wbNavigate_Error(sender As Object, e As LoadErrorEventArgs)
        mHasFailed = True
        ShowFail()
    End Sub

    Private Sub GoToSNSWebPage()
        Dim url = GetSNSUrl()
        wbFeedback.Navigate(url)
    End Sub

    Private Sub ShowLoading()
        Me.picIcon.Visible = False

        Me.lblInfo.Visible = False
    End Sub

    Private Function GetSNSUrl() As String


    End Function


    Private Sub ShowFail()
        Me.lblInfo.Visible = True
        Me.lblInfo.LinkBehavior = LinkBehavior.AlwaysUnderline
        Me.lblInfo.Text = mLanguage(LKS.Help_error_pic_title)
        Me.lblInfo.TextAlign = ContentAlignment.MiddleCenter
        Me.lblInfo.LinkColor = Color.Blue

    End Sub

    ''' <summary>
    ''' Hides the failure label first, then navigates to the address GetSNSUrl returns.
    ''' </summary>
    Private Sub lblInfo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblInfo.LinkClicked
        ShowLoading()
        GoToSNSWebPage()
    End Sub

    Private Sub OnUserInfoRefresh()
    End Sub

    Private Sub InitMouseMove()
        ' Removing before adding keeps a repeated InitControls from attaching each handler twice,
        ' because removing a handler that is not attached does nothing.
        RemoveHandler Me.MouseDown, AddressOf Me.frmAbout_MouseDown
        RemoveHandler Me.MouseMove, AddressOf Me.frmAbout_MouseMove
        RemoveHandler Me.MouseUp, AddressOf Me.frmAbout_MouseUp
        AddHandler Me.MouseDown, AddressOf Me.frmAbout_MouseDown
        AddHandler Me.MouseMove, AddressOf Me.frmAbout_MouseMove
        AddHandler Me.MouseUp, AddressOf Me.frmAbout_MouseUp
    End Sub

    Private Sub frmAbout_MouseDown(sender As Object, e As MouseEventArgs)
        Me.pnMouseDown = e.Location
    End Sub

    Private Sub frmAbout_MouseMove(sender As Object, e As MouseEventArgs)
        ' Moves the form only while a button is held.
        If e.Button = Windows.Forms.MouseButtons.None Then Return

        ' Pressed at (10,5) and now at (14,9), the form shifts by (4,4). The cursor then sits at
        ' (10,5) in client coordinates again, so the next delta is still measured from the same
        ' point.
        Dim mouseDistance As New Point(e.Location.X - pnMouseDown.X, e.Location.Y - pnMouseDown.Y)
        Me.Location = New Point(Me.Location.X + mouseDistance.X, Me.Location.Y + mouseDistance.Y)
    End Sub

    Private Sub frmAbout_MouseUp(sender As Object, e As MouseEventArgs)
        pnMouseDown = Point.Empty
    End Sub

End Class
