' Walks the user through turning off Find My Phone on an AirDevice, centering its controls in the
' client area and letting the user skip the step. The constructor keeps the device and attaches
' the caller's handler to OnSkip, which the Skip button raises. ShowLoading and ShowFailed switch
' between a connecting view and a retry view only by changing which controls are visible. The hint
' link opens a site window that is kept in a field and reused.
Imports System.Web
Imports quameVik.Android

Public Class frmAirCloudSetting
    Inherits frmAirBase

    Public Event OnSkip()

    Private device As AirDevice

    ''' <summary>
    ''' The handler is attached here, so a Skip click reaches the caller with no other wiring.
    ''' </summary>
    Sub New(dev As AirDevice, onSkip As OnSkipEventHandler)
        InitializeComponent()
        Me.device = dev
        AddHandler Me.OnSkip, onSkip
    End Sub

    Private Sub btnSkip_Click(sender As System.Object, e As System.EventArgs) Handles btnSkip.Click
        RaiseEvent OnSkip()
    End Sub

    ''' <summary>
    ''' Each control's vertical position comes from the Bottom of a control placed earlier, so
    ''' changing one line moves the ones below it. The subtracted 25 / 2 is a Double, so the X value
    ''' is rounded on conversion: for a width of 400 and a control 100 wide, 200 - 50 - 12.5 = 137.5
    ''' becomes 138.
    ''' </summary>
    Protected Overrides Sub SetInterface()

        Me.picSetting.CausesValidation = True

        MyBase.SetInterface()
        MyBase.lblTitle.Location = New System.Drawing.Point(Me.ClientRectangle.Width / 2 - MyBase.lblTitle.Size.Width / 2 - 25 / 2, 25)
        MyBase.lblTitle.Location = New System.Drawing.Point(Me.ClientRectangle.Width / 2 - MyBase.lblTitle.Size.Width / 2, MyBase.lblTitle.Bottom + 22)
        Me.lblTitle.Location = New System.Drawing.Point(Me.ClientRectangle.Width / 2 - Me.lblTitle.Size.Width / 2 - 25 / 2, MyBase.lblTitle.Bottom + 65)


        ' The text is assigned before the label is centered because the centering reads its width
        ' at that moment.
        Me.lblStep2.Text = "Turn off".Translate() & " " & "Find My Phone".Translate()
        Me.lblStep2.Visible = True

        Me.lblStep2.Location = New System.Drawing.Point(Me.ClientRectangle.Width / 2 - Me.lblStep2.Size.Width / 2 - 25 / 2, lblTitle.Bottom + 28)

        Me.picSetting.Location = New System.Drawing.Point(Me.ClientRectangle.Width / 2 - Me.picSetting.Width / 2 - 25 / 2, lblStep2.Bottom + 10)
        Me.lblSubTitle.Location = New System.Drawing.Point(Me.ClientRectangle.Width / 2 - Me.picSetting.Width / 2 - 25 / 2, picSetting.Bottom + 20)
        Me.btnHint.Location = New System.Drawing.Point(Me.ClientRectangle.Width / 2 - Me.btnHint.Width / 2, lblStep2.Bottom + 20)
        Me.btnHintWithLink.Location = New System.Drawing.Point(Me.ClientRectangle.Width / 2 - Me.btnHintWithLink.Width / 2, lblStep2.Bottom + 20)
        Me.btnSkip.Location = New System.Drawing.Point(Me.ClientRectangle.Width / 2 - Me.btnSkip.Width / 2 - 25 / 2, btnHint.Bottom + 24)
        Me.btnVerifySetting.Location = New System.Drawing.Point(Me.ClientRectangle.Width / 2 - Me.btnVerifySetting.Width / 2 - 25 / 2, btnHint.Bottom + 14)

        ' These controls are placed first and then hidden, so ShowFailed can later show them
        ' already in position.
        Me.btnHint.Visible = False
        Me.btnHintWithLink.Visible = False
        Me.btnVerifySetting.Visible = False
        Me.lblTitle.Visible = False


    End Sub

    Private Sub OnBackup(dev As AirDevice, type As AirCloudType, cloud As AirCloud)
    End Sub


    ''' <summary>
    ''' With no argument, the hint without a link is shown.
    ''' </summary>
    Private Sub ShowFailed()
        Me.ShowFailed(False)
    End Sub

    ''' <summary>
    ''' The flag decides which of the two hint buttons is visible, and only one of them is shown.
    ''' </summary>
    Private Sub ShowFailed(blnHasLink As Boolean)
        Me.btnHint.Visible = Not blnHasLink
        Me.btnHintWithLink.Visible = blnHasLink
        Me.PictureBox1.Visible = False
        Me.btnVerifySetting.Visible = True
        Me.picSetting.Visible = True
        Me.picConnecting.Visible = False
        ' Processes pending messages so the visibility changes are painted at once.
        Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub OnHintLinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim link As String = Me.btnHintWithLink.Link
        If Not String.IsNullOrEmpty(link) Then
            Dim strUrl As String = ""
            Dim strTitle As String = ""
            ShowWebpage(Me.web, strUrl, strTitle)
        End If
    End Sub

    ''' <summary>
    ''' Kept between clicks so the same site window is reused while it is still open.
    ''' </summary>
    Private web As frmSite

    ''' <summary>Shows the page in the form's web window, made again once it has been closed.</summary>
    Private Sub ShowWebpage(ByRef frm As frmSite, strUrl As String, strTitle As String)
        ' Because frm is ByRef, a newly created window is written back into the caller's field.
        If frm Is Nothing OrElse frm.IsDisposed Then frm = New frmSite(Me.Application, strUrl)
        frm.Text = strTitle
        frm.Show()
    End Sub

    ''' <summary>
    ''' Skip is hidden here, and ShowFailed does not show it again.
    ''' </summary>
    Private Sub ShowLoading()
        Me.picConnecting.Visible = True
        Me.btnHint.Visible = False
        Me.btnHintWithLink.Visible = False
        Me.picSetting.Visible = False
        Me.btnSkip.Visible = False
        Me.btnVerifySetting.Visible = False
        Me.PictureBox1.Visible = True
        Windows.Forms.Application.DoEvents()
    End Sub


    Private Sub btnVerifySetting_Click(sender As System.Object, e As System.EventArgs) Handles btnVerifySetting.Click

    End Sub


    Private Sub frmAirCloudSetting_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub
End Class
