' Shows a rotating banner of advertisement images that the user can also step through by hand. The
' timer tick and the previous/next buttons change the index mPos into
' ComService.Instance.quameVik_Advertisements, then call SwitchImage. SwitchImage loads that
' entry's image and stores the entry as the shared active advertisement. Hovering shows the arrow
' buttons, and a second timer hides them once the cursor stops moving.
Imports quameVik.Android

Public Class ucAdvertisement
    Inherits System.Windows.Forms.UserControl

    Private mPos As Integer

    Public Sub New(advertisments As List(Of AirStoreConfig))

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If (advertisments.Count > 1) Then
            Me.tmrSwitch.Enabled = True
            Me.tmrSwitch.Start()
            Me.tmrMouseLocation.Enabled = True
            Me.tmrMouseLocation.Start()
        Else
            Me.tmrSwitch.Enabled = False
            Me.tmrSwitch.Stop()
            Me.tmrMouseLocation.Enabled = False
            Me.tmrMouseLocation.Stop()
        End If

    End Sub

    Public Sub RefreshAd(advertisments As List(Of AirStoreConfig))

        mPos = 0
        SwitchImage(0)
        If (advertisments.Count > 1) Then
            Me.tmrSwitch.Enabled = True
            Me.tmrSwitch.Start()

        Else
            Me.tmrSwitch.Enabled = False
            Me.tmrSwitch.Stop()

        End If

    End Sub

    Private Sub tmrSwitch_Tick(sender As Object, e As EventArgs) Handles tmrSwitch.Tick

        mPos += 1
        ' Wraps past the end: with 3 ads, position 2 becomes 3 Mod 3 = 0.
        mPos = mPos Mod ComService.Instance.quameVik_Advertisements.Count

        SwitchImage(mPos)

    End Sub

    Private Sub SwitchImage(intPos As Integer)
        Me.pnlMain.Image = tbImageLoadHelper.LoadImageFromHttpUrl(ComService.Instance.quameVik_Advertisements.Item(intPos).ImgUrl)
        ' Clicks report this stored entry, so it must stay in step with mPos.
        ComService.Instance.quameVik_ActiveAdvertisement = ComService.Instance.quameVik_Advertisements.Item(intPos)


    End Sub

    Private Sub pnlMain_MouseEnter(sender As Object, e As EventArgs) Handles pnlMain.MouseEnter
        Me.tmrMouseLocation.Start()
        Me.btnPre.Visible = True
        Me.btnNext.Visible = True
    End Sub

    Private Sub pnlMain_MouseLeave(sender As Object, e As EventArgs) Handles pnlMain.MouseLeave
        Dim viewPortRect = Me.RectangleToScreen(Me.pnlMain.Bounds)

        ' MouseLeave can fire while the cursor is still inside the panel's screen rectangle; the
        ' buttons are then kept.
        Dim withinMain = viewPortRect.Contains(tbForceCursor.MousePosition)
        If withinMain Then
            Return
        End If

        TryHideMouse()

    End Sub
    Private Sub TryHideMouse()
        Me.btnPre.Visible = False
        Me.btnNext.Visible = False
        Me.tmrMouseLocation.Enabled = False
        Me.tmrMouseLocation.Stop()
        ' Resetting the last position means the first tick after a restart usually sees movement
        ' and records it rather than hiding.
        mousePrePos = New System.Drawing.Point(-1, -1)
    End Sub

    Private Sub btnPre_Click(sender As Object, e As EventArgs) Handles btnPre.Click
        If (mPos > 0) Then
            mPos -= 1
        Else
            mPos = ComService.Instance.quameVik_Advertisements.Count - 1
        End If

        SwitchImage(mPos)

    End Sub

    Private Sub btnAddFoder_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If (mPos < ComService.Instance.quameVik_Advertisements.Count - 1) Then
            mPos += 1
        Else
            mPos = 0
        End If

        SwitchImage(mPos)
    End Sub

    Private Sub pnlMain_MouseClick(sender As Object, e As MouseEventArgs) Handles pnlMain.MouseClick
        Dim adv = ComService.Instance.quameVik_ActiveAdvertisement

        tbUmeng.ShowAdClicked2(adv.ID, mPos, adv.ImgClickUrl)


    End Sub

    Dim mousePrePos As Point
    Private Sub tmrMouseLocation_Tick(sender As Object, e As EventArgs) Handles tmrMouseLocation.Tick
        Dim currPos As Point = Cursor.Position

        ' The buttons stay while the cursor has moved since the previous tick; a full tick
        ' interval without movement hides them.
        If (mousePrePos <> currPos) Then
            mousePrePos = currPos
            Return
        End If
        TryHideMouse()
    End Sub

End Class
