''' <summary>
''' The banner a page shows while no phone is bound to the account: a picture, a title and the
''' guidance text, side by side in a table; each part's *Colum setting is its column's width in
''' percent, and *Rowspan the rows it spans.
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
            Return CInt(tlpMain.ColumnStyles(0).Width)
        End Get
        Set(value As Integer)
            SetColumnWidth(0, value)
        End Set
    End Property

    Public Property GuidanceImgRowspan As Integer
        Get
            Return tlpMain.GetRowSpan(picGuidance)
        End Get
        Set(value As Integer)
            SetRowSpan(picGuidance, value)
        End Set
    End Property

    Public Property TitleTextColum As Integer
        Get
            Return CInt(tlpMain.ColumnStyles(1).Width)
        End Get
        Set(value As Integer)
            SetColumnWidth(1, value)
        End Set
    End Property

    Public Property TitleTextRowspan As Integer
        Get
            Return tlpMain.GetRowSpan(lblTitle)
        End Get
        Set(value As Integer)
            SetRowSpan(lblTitle, value)
        End Set
    End Property

    Public Property GuidanceColum As Integer
        Get
            Return CInt(tlpMain.ColumnStyles(2).Width)
        End Get
        Set(value As Integer)
            SetColumnWidth(2, value)
        End Set
    End Property

    Public Property GuidanceRowspan As Integer
        Get
            Return tlpMain.GetRowSpan(lblGuidance)
        End Get
        Set(value As Integer)
            SetRowSpan(lblGuidance, value)
        End Set
    End Property

    Private Sub SetColumnWidth(ByVal intColumn As Integer, ByVal intPercent As Integer)
        tlpMain.ColumnStyles(intColumn).SizeType = SizeType.Percent
        tlpMain.ColumnStyles(intColumn).Width = intPercent
    End Sub

    ''' <summary>
    ''' The table gets as many rows as the tallest part spans.
    ''' </summary>
    Private Sub SetRowSpan(ByVal ctl As Control, ByVal intRows As Integer)
        tlpMain.RowCount = Math.Max(tlpMain.RowCount, intRows)
        tlpMain.SetRowSpan(ctl, intRows)
    End Sub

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
        ' A gap keeps the end of the text apart from its start as it comes round.
        If Not lblGuidance.Text.EndsWith("    ") Then
            lblGuidance.Text &= "    "
        End If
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
