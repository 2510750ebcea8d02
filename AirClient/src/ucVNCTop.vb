''' <summary>
''' A custom title bar that shows caption text and an optional recording time, turns its buttons
''' into events for the host, and drags its parent while the left button is held on the bar or
''' caption. The host sets the Maximize flag, which picks the max button's icon and event and stops
''' drags from starting. The control never changes Maximize itself, so the host must update it after
''' handling Max or Normal.
''' </summary>
Public Class ucVNCTop

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        '要有标题栏的窗体OnLoad一定要再加上这几句
        MyBase.OnLoad(e)
        Me.BackColor = Color.FromArgb(242, 242, 242)
        ' Uses the second family in quameVik.PublicSubs.pfc, so that collection must hold at least
        ' two families by the time the control loads.
        Me.lblTopText.Font = New Font(quameVik.PublicSubs.pfc.Families(1), 11, FontStyle.Regular)
    End Sub


    ''' <summary>
    ''' Changed only through the Maximize property. It decides the max button's icon, which event a
    ''' click raises and whether a drag may start.
    ''' </summary>
    Private mMaximize As Boolean
    Public Property TopText() As String
        Get
            Return Me.lblTopText.Text
        End Get
        Set(ByVal Value As String)
            Me.lblTopText.Text = Value
        End Set
    End Property

    Public Property RecordTime() As String
        Get
            Return Me.lblRecordTime.Text
        End Get
        Set(ByVal Value As String)
            Me.lblRecordTime.Text = Value
        End Set
    End Property

    Public Property RecordTimeVisible() As Boolean
        Get
            Return Me.pnlRecordTime.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.pnlRecordTime.Visible = Value
        End Set
    End Property

    Public Property MaximizeEnabled() As Boolean
        Get
            ' Reports enabled only when both buttons are enabled. The setter moves both together.
            Return Me.btnMax.Enabled AndAlso Me.btnMini.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Me.btnMax.Enabled = Value
            Me.btnMini.Enabled = Value
        End Set
    End Property

    Public Property Maximize() As Boolean
        Get
            Return Me.mMaximize
        End Get
        Set(ByVal Value As Boolean)
            Me.mMaximize = Value
            If Value = True Then
                Me.btnMax.Image = My.Resources.max2
            Else
                Me.btnMax.Image = My.Resources.normal2
            End If
        End Set
    End Property

    Public Property InVisible() As Boolean
        Get
            Return Me.btnIn.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.btnIn.Visible = Value
        End Set
    End Property

    Event Mini As EventHandler
    Event Max As EventHandler
    Event Normal As EventHandler
    Event Close As EventHandler
    Event InMain As EventHandler

    Private Sub btnMini_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMini.Click
        RaiseEvent Mini(sender, e)
    End Sub
    Private Sub btnMax_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMax.Click
        ' Raises Max when the flag is False and Normal otherwise; the flag is not flipped here.
        If Maximize = False Then
            RaiseEvent Max(sender, e)
        Else
            RaiseEvent Normal(sender, e)
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        RaiseEvent Close(sender, e)
    End Sub

    Private Sub btnIn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIn.Click
        RaiseEvent InMain(sender, e)
    End Sub


    ''' <summary>
    ''' Press offset inside the pressed control. Point.Empty means no drag, so a press exactly at
    ''' (0,0) starts none.
    ''' </summary>
    Private pnMouseDown As Point

    Private Sub con_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, lblTopText.MouseDown
        If e.Button() = Windows.Forms.MouseButtons.Left And Maximize = False Then
            pnMouseDown = New Point(e.X, e.Y)
        End If
    End Sub

    Private Sub con_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, lblTopText.MouseMove
        ' Shifts the parent by how far the cursor moved from the press point. For example, a press
        ' at (10,5) followed by a move to (15,5) moves the parent 5 px right.
        If pnMouseDown <> Drawing.Point.Empty Then
            Me.Parent.Location = New Point(Me.Parent.Location.X + e.X - Me.pnMouseDown.X, Me.Parent.Location.Y + e.Y - Me.pnMouseDown.Y)
        End If
    End Sub

    Private Sub con_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, lblTopText.MouseUp
        ' Clearing the point on left release ends the drag.
        If e.Button() = Windows.Forms.MouseButtons.Left Then
            pnMouseDown = Drawing.Point.Empty
        End If
    End Sub


End Class
