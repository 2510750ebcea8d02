' An about window that shows the application's version, opened through the shared ShowAbout, which
' keeps one cached instance and rebuilds it after disposal. Its buttons minimize or close the
' window, or pass a page under WebConfig.WEBSITE_BASE_PATH to Helper.OpenWebPage.
Imports Microsoft.Win32.RegistryKey
Imports quameVik.Components
Imports quameVik.Core.ExTrace
Public Class frmAbout
    Inherits tbBaseGuiForm
    Public Sub New(mApplication As IApplication)
        InitializeComponent()
        ' Keeps the IApplication passed in by ShowAbout for the form's lifetime.
        Me.mApplication = mApplication
    End Sub

    Private mApplication As IApplication
    Protected Overrides Sub SetInterface()
    End Sub

    Protected Overrides Sub BeforeFormShow()
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub InitFont()
    End Sub

    Private Sub InitLocationSize()

     
    End Sub

    ''' <summary>
    ''' 显示AboutFrom
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared mAboutFrom As frmAbout = Nothing
    ''' <summary>
    ''' Reuses the cached form unless it is missing or disposed; closing a form shown with Show
    ''' disposes it, so the next call creates a fresh one.
    ''' </summary>
    Public Shared Sub ShowAbout(mApplication As IApplication)
        If mAboutFrom Is Nothing OrElse mAboutFrom.IsDisposed Then
            mAboutFrom = New frmAbout(mApplication)
        End If
        ' Activate after Show brings an already open window to the front instead of opening a
        ' second copy.
        mAboutFrom.Show()
        mAboutFrom.Activate()
    End Sub

    Private Sub InitMouseMove(conParan As System.Windows.Forms.Control)

      
    End Sub

      
    Private Sub frmAbout_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

       
    End Sub
    Private pnMouseDown As Point
    Private Sub frmAbout_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

         
    End Sub

    Private Sub frmAbout_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        
    End Sub

    Private Sub btnMini_Click(sender As Object, e As EventArgs) Handles btnMini.Click
        ' Minimizing keeps the form alive, so ShowAbout reuses this instance rather than building
        ' a new one.
        Me.WindowState=FormWindowState.Minimized
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Closing disposes the form, which ShowAbout detects through IsDisposed.
        Me.Close()
         
    End Sub
    Private Sub btnOfficialWebsite_Click(sender As System.Object, e As System.EventArgs) Handles btnOfficialWebsite.Click
        ' Each link button adds a fixed path to the same base, e.g. the privacy button sends the
        ' base followed by "/privacy".
        Helper.OpenWebPage(WebConfig.WEBSITE_BASE_PATH)
    End Sub

    Private Sub btnPrivacyPolicy_Click(sender As System.Object, e As System.EventArgs) Handles btnPrivacyPolicy.Click
        Helper.OpenWebPage(WebConfig.WEBSITE_BASE_PATH & "/privacy")
    End Sub
    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        Helper.OpenWebPage(WebConfig.WEBSITE_BASE_PATH & "/help")
    End Sub

    Private Sub btnUpdate_Click(sender As System.Object, e As System.EventArgs) Handles btnUpdate.Click
        Helper.OpenWebPage(WebConfig.WEBSITE_BASE_PATH & "/download")
    End Sub

    

End Class
