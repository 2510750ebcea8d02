' Represents one drawn tab, not a control: it keeps its own rectangle, close-box rectangle and
' mouse state, and it paints onto a Graphics that the owning control supplies. The owning control
' passes it the mouse coordinates, and it answers through events: Refresh with the rectangle to
' repaint, SelectedChanged when it becomes chosen, and Close when a press and a release both land
' on the close box. Its width comes from the measured label plus fixed padding and the close-box
' space. Every change of size or location recomputes both rectangles.
Imports System.Drawing.Drawing2D
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.Components.UtilRender

Public Class AirTabControlButton

#Region "Field"

    Private Shared mBackgroundBitmap As Bitmap
    Private Shared mSelectBackgroundBitmap As Bitmap

    Private mBackgroundImage As Image
    Private mSelectBackgroundImage As Image

    Private mSize As Size
    Private mLocation As Point
    Private mRectangle As Rectangle


    Private mCloseImageLeave As Image
    Private mCloseImageHover As Image
    Private mCloseImageDown As Image

    Private mCloseState As MouseStates
    Private mCloseRight As Integer
    Private mCloseSize As Size
    Private mCloseRectangle As Rectangle
    Private mCanClose As Boolean

    Private mSelected As Boolean
    Private mText As String
    Private mTextFont As Font
    Private mTextColor As Color
    Private mType As AirTabControlButtonType
#End Region

    ''' <summary>The label; the tab's width follows it and the close box.</summary>
    Public Property Text As String
        Get
            Return mText
        End Get
        Set(value As String)
            mText = value
            Dim closeWidth = If(mCanClose, mCloseSize.Width + mCloseRight, 0)
            ' The width is the text width plus 24 (12 px of padding on each side, as Paint uses)
            ' plus 22 for the close box (14 + 8). A 50 px label gives 96 × 30. A Nothing label is
            ' measured as an empty string.
            mSize = New Size(TextRenderer.MeasureText(If(mText, ""), mTextFont).Width + 24 + closeWidth, 30)
            InitRectangle()
        End Set
    End Property

    Public Property Type As AirTabControlButtonType
        Get
            Return mType
        End Get
        Set(value As AirTabControlButtonType)
            SetButtonType(value)
        End Set
    End Property

    Public Property Size As Size
        Get
            Return mSize
        End Get
        Set(value As Size)
            mSize = value
            InitRectangle()
        End Set
    End Property

    Public Property Location As Point
        Get
            Return mLocation
        End Get
        Set(value As Point)
            mLocation = value
            InitRectangle()
        End Set
    End Property

    ''' <summary>Becoming the chosen tab raises SelectedChanged; losing it only repaints.</summary>
    Public Property Selected As Boolean
        Get
            Return mSelected
        End Get
        Set(value As Boolean)
            If mSelected = value Then Return
            mSelected = value
            ' Refresh is raised before SelectedChanged, so the repaint of this tab is requested
            ' before the owner deselects the others.
            RaiseEvent Refresh(Me, New AirEventArgs(Of Rectangle)(mRectangle))
            If mSelected Then RaiseEvent SelectedChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Private Property CloseState As MouseStates
        Get
            Return mCloseState
        End Get
        Set(value As MouseStates)
            If mCloseState = value Then Return
            mCloseState = value
            ' Only the close box is repainted for a hover or press change.
            RaiseEvent Refresh(Me, New AirEventArgs(Of Rectangle)(mCloseRectangle))
        End Set
    End Property

    Public Property CanClose As Boolean
        Get
            Return mCanClose
        End Get
        Set(value As Boolean)
            mCanClose = value
            ' Assigning the same text again makes the setter measure the width again with or
            ' without the close-box space.
            Me.Text = mText
        End Set
    End Property

    Public ReadOnly Property Rectangle As Rectangle
        Get
            Return mRectangle
        End Get
    End Property

    Public ReadOnly Property CloseRectangle As Rectangle
        Get
            Return mCloseRectangle
        End Get
    End Property


    Public Event Close As EventHandler
    Public Event SelectedChanged As EventHandler
    Public Event Refresh As EventHandler(Of AirEventArgs(Of Rectangle))


#Region "Method"

    Public Sub New()
        mCanClose = True
        ' The close box is 14 × 14 and sits 8 px from the right edge.
        mCloseSize = New Size(14, 14)
        mCloseRight = 8
        mCloseState = MouseStates.Normal
        mTextFont = Control.DefaultFont
        mTextColor = Color.FromArgb(51, 51, 51)
    End Sub

    Public Sub SetButtonType(mType As AirTabControlButtonType)
        ' The parameter hides the field, so Me is needed to write the field.
        Me.mType = mType
        ' The resource key is "TAB_" followed by the upper-cased enum name, so a member named Apps
        ' would look up TAB_APPS.
        Me.Text = LanguageInterface.GetInstance().GetWord("TAB_" & mType.ToString().ToUpper())
    End Sub

    ''' <summary>A press on the close box arms it; a press elsewhere on the tab chooses the tab.</summary>
    Public Function MouseDown(pnMouseLocation As Point) As Boolean
        ' The close box lies inside the tab, so it is tested first; otherwise a press on it would
        ' choose the tab. A True result tells the owner to stop passing the press to other tabs.
        If mCanClose AndAlso mCloseRectangle.Contains(pnMouseLocation) Then
            CloseState = MouseStates.Down
            Return True
        End If
        If Not CheckIn(pnMouseLocation) Then Return False
        Selected = True
        Return True
    End Function


    ''' <summary>Releasing over the armed close box raises Close.</summary>
    Public Function MouseUp(pnMouseLocation As Point) As Boolean
        If mCloseState <> MouseStates.Down Then Return False
        CloseState = MouseStates.Normal
        ' Releasing outside the box disarms it without raising Close and returns False.
        If Not mCloseRectangle.Contains(pnMouseLocation) Then Return False
        RaiseEvent Close(Me, EventArgs.Empty)
        Return True
    End Function


    Public Function MouseMove(pnMouseLocation As Point) As Boolean
        ' While the box is pressed, hover is not updated, so it stays shown as pressed if the
        ' pointer is dragged away.
        If mCanClose AndAlso mCloseState <> MouseStates.Down Then
            CloseState = If(mCloseRectangle.Contains(pnMouseLocation), MouseStates.Hover, MouseStates.Normal)
        End If
        ' The owner ignores this return value.
        Return CheckIn(pnMouseLocation)
    End Function

    Public Sub Paint(g As Graphics)
        Using brush As New SolidBrush(If(mSelected, Color.White, Color.FromArgb(232, 232, 232)))
            g.FillRectangle(brush, mRectangle)
        End Using
        ' The width and height are reduced by 1 so the outline stays inside mRectangle.
        g.DrawRectangle(Pens.LightGray, mRectangle.X, mRectangle.Y, mRectangle.Width - 1, mRectangle.Height - 1)
        ' The text area starts 12 px in and leaves the right padding plus the close-box space
        ' free: a 96 px tab leaves 96 − 24 − 22 = 50 px. EndEllipsis cuts off longer labels.
        Dim rectText As New Rectangle(mRectangle.X + 12, mRectangle.Y, mRectangle.Width - 24 - If(mCanClose, mCloseSize.Width + mCloseRight, 0), mRectangle.Height)
        TextRenderer.DrawText(g, mText, mTextFont, rectText, If(mSelected, mTextColor, Color.Gray), TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        If Not mCanClose Then Return
        If mCloseState = MouseStates.Hover OrElse mCloseState = MouseStates.Down Then
            g.FillEllipse(If(mCloseState = MouseStates.Down, Brushes.DarkGray, Brushes.LightGray), mCloseRectangle)
        End If
        ' The cross is drawn in a square inset by 4 px on each side, so it is 6 × 6 inside the 14
        ' px box.
        Dim r = Drawing.Rectangle.Inflate(mCloseRectangle, -4, -4)
        g.DrawLine(Pens.DimGray, r.Left, r.Top, r.Right, r.Bottom)
        g.DrawLine(Pens.DimGray, r.Left, r.Bottom, r.Right, r.Top)
    End Sub


    Private Function CheckIn(pnMouseLocation As Point) As Boolean
        Return mRectangle.Contains(pnMouseLocation)
    End Function

    Private Sub InitRectangle()
        mRectangle = New Rectangle(mLocation, mSize)
        ' The close box's right edge sits 8 px inside the tab and is centred vertically by integer
        ' division: for a 30 px tab, (30 − 14) \ 2 = 8.
        mCloseRectangle = New Rectangle(mRectangle.Right - mCloseRight - mCloseSize.Width, mRectangle.Top + (mRectangle.Height - mCloseSize.Height) \ 2, mCloseSize.Width, mCloseSize.Height)
    End Sub

#End Region

End Class
