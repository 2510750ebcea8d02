Imports System.Drawing.Drawing2D
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.Components.UtilRender

''' <summary>
''' A plain class rather than a Control, so it has no window. It is drawn and gets mouse input only
''' through Paint, MouseDown, MouseUp and MouseMove, using the Graphics and Points its caller passes
''' in.
''' </summary>
Public Class AirTabControlButton

#Region "Field"

    ''' <summary>
    ''' Shared by every button instance, so disposing or replacing one of these changes the look of
    ''' all tabs at once.
    ''' </summary>
    Private Shared mBackgroundBitmap As Bitmap
    Private Shared mSelectBackgroundBitmap As Bitmap

    Private mBackgroundImage As Image
    Private mSelectBackgroundImage As Image

    Private mSize As Size
    Private mLocation As Point
    Private mRectangle As Rectangle


    ''' <summary>
    ''' One close-box image for each mouse state held in mCloseState.
    ''' </summary>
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

    Public Property Text As String
        Get
            Return Nothing
        End Get
        Set(value As String)
        End Set
    End Property

    Public Property Type As AirTabControlButtonType
        Get
            Return Nothing
        End Get
        Set(value As AirTabControlButtonType)
        End Set
    End Property

    Public Property Size As Size
        Get
            Return Nothing
        End Get
        Set(value As Size)
        End Set
    End Property

    Public Property Location As Point
        Get
            Return Nothing
        End Get
        Set(value As Point)
        End Set
    End Property

    Public Property Selected As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Private Property CloseState As MouseStates
        Get
            Return Nothing
        End Get
        Set(value As MouseStates)
        End Set
    End Property

    Public Property CanClose As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public ReadOnly Property Rectangle As Rectangle
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property CloseRectangle As Rectangle
        Get
            Return Nothing
        End Get
    End Property


    Public Event Close As EventHandler
    Public Event SelectedChanged As EventHandler
    Public Event Refresh As EventHandler(Of AirEventArgs(Of Rectangle))


#Region "Method"

    Public Sub New()
        ' Tabs can be closed unless a caller sets CanClose to False.
        mCanClose = True
    End Sub

    ''' <summary>
    ''' The parameter mType hides the field of the same name inside this method, so use Me.mType to
    ''' reach the field.
    ''' </summary>
    Public Sub SetButtonType(mType As AirTabControlButtonType)

    End Sub

    Public Function MouseDown(pnMouseLocation As Point) As Boolean
        Return True
    End Function


    Public Function MouseUp(pnMouseLocation As Point) As Boolean
        Return True
    End Function


    Public Function MouseMove(pnMouseLocation As Point) As Boolean
        Return True
    End Function

    Public Sub Paint(g As Graphics)
    End Sub


    Private Function CheckIn(pnMouseLocation As Point) As Boolean
        Return True
    End Function

    Private Sub InitRectangle()
    End Sub

#End Region

End Class
