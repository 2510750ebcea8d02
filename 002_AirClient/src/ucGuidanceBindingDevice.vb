''' <summary>
''' The banner a page shows while no phone is bound to the account: a picture, a title and the
''' guidance text, laid out in one table row; the *Colum and *Rowspan settings are the column and
''' row spans of those three parts.
''' </summary>
Public Class ucGuidanceBindingDevice

    Public Property IsNeedSpecialDevice As Boolean

    Public Property GuidanceImg As Image
        Get
            Return picGuidance.Image
        End Get
        Set(value As Image)
            picGuidance.Image = value
        End Set
    End Property

    Public Property TitleText As String
        Get
            Return lblTitle.Text
        End Get
        Set(value As String)
            lblTitle.Text = value
        End Set
    End Property

    Public Property GuidanceImgColum As Integer
        Get
            Return tlpMain.GetColumnSpan(picGuidance)
        End Get
        Set(value As Integer)
            tlpMain.SetColumnSpan(picGuidance, value)
        End Set
    End Property

    Public Property GuidanceImgRowspan As Integer
        Get
            Return tlpMain.GetRowSpan(picGuidance)
        End Get
        Set(value As Integer)
            tlpMain.SetRowSpan(picGuidance, value)
        End Set
    End Property

    Public Property TitleTextColum As Integer
        Get
            Return tlpMain.GetColumnSpan(lblTitle)
        End Get
        Set(value As Integer)
            tlpMain.SetColumnSpan(lblTitle, value)
        End Set
    End Property

    Public Property TitleTextRowspan As Integer
        Get
            Return tlpMain.GetRowSpan(lblTitle)
        End Get
        Set(value As Integer)
            tlpMain.SetRowSpan(lblTitle, value)
        End Set
    End Property

    Public Property GuidanceColum As Integer
        Get
            Return tlpMain.GetColumnSpan(lblGuidance)
        End Get
        Set(value As Integer)
            tlpMain.SetColumnSpan(lblGuidance, value)
        End Set
    End Property

    Public Property GuidanceRowspan As Integer
        Get
            Return tlpMain.GetRowSpan(lblGuidance)
        End Get
        Set(value As Integer)
            tlpMain.SetRowSpan(lblGuidance, value)
        End Set
    End Property

    ''' <summary>
    ''' Names the page's module in the guidance text.
    ''' </summary>
    Public Sub InitUcGuidanceBindingDeviceUI(item As SidebarItemType)
        lblGuidance.Text = String.Format("Bind a phone to this account to see its {0} here.", item.ToString().ToLower())
    End Sub

    Public Sub LoadDeviceProductInfo()
        lblGuidance.Text = If(IsNeedSpecialDevice,
            "This needs a phone whose app supports it: update the app on your phone and sign in with this account.",
            "Install the app on your phone and sign in with this account to bind it.")
    End Sub

    ''' <summary>
    ''' Scrolls the guidance text one character to the left on each tick while the banner shows.
    ''' </summary>
    Public Sub StartMarquee()
        tmrMarquee.Start()
    End Sub

    Private Sub tmrMarquee_Tick(sender As Object, e As EventArgs) Handles tmrMarquee.Tick
        Dim text As String = lblGuidance.Text
        If Not Me.Visible Then
            tmrMarquee.Stop()
        ElseIf text.Length > 1 Then
            lblGuidance.Text = text.Substring(1) & text.Substring(0, 1)
        End If
    End Sub

End Class
