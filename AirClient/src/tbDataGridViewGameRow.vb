' Holds the display data for one DataGridView row: background and selected-background images, an
' icon, title, remark, time text, call type, a key, and do-not-disturb and round-icon flags. Each
' public property stores or returns its private field with no validation or change notification,
' so setting one does not repaint the row. Paint and the three mouse handlers have empty bodies,
' so this class draws nothing and reacts to no mouse input itself.
Imports quameVik.Components
Imports quameVik.Android

Public Class tbDataGridViewGameRow
    Inherits DataGridViewRow

    Private mBackgroundImage As Image
    ''' <summary>
    ''' Stores the image reference as given; the setter neither copies nor disposes the previous
    ''' image, so the caller keeps ownership.
    ''' </summary>
    Public Property tbBackgroundImage As Image
        Get
            Return mBackgroundImage
        End Get
        Set(ByVal value As Image)
            mBackgroundImage = value
        End Set
    End Property

    ''' <summary>
    ''' Accepts any value but keeps nothing: reads always return Nothing, whatever was set.
    ''' </summary>
    Public Property tbSplit As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Private mSelectBackgroundImage As Image
    ''' <summary>
    ''' Image for the selected state, kept under the same reference rule as tbBackgroundImage.
    ''' </summary>
    Public Property tbSelectBackgroundImage As Image
        Get
            Return mSelectBackgroundImage
        End Get
        Set(ByVal value As Image)
            mSelectBackgroundImage = value
        End Set
    End Property

    ''' <summary>
    ''' Icon, title, remark, time, call-button and delete-button layout and colours live in private
    ''' fields that no property exposes, so they can only be set from inside this class.
    ''' </summary>
    Private mSelectIconTop As Image
    Private mIconTop As Image

    Private mIcon As Image
    Public Property tbIcon As Image
        Get
            Return mIcon
        End Get
        Set(ByVal value As Image)
            mIcon = value
        End Set
    End Property

    Private mIconLeft As Integer
    Private mIconSize As Size


    Private mTitle As String
    Public Property tbTitle As String
        Get
            Return mTitle
        End Get
        Set(ByVal value As String)
            mTitle = value
        End Set
    End Property

    Private mTitleLeft As Integer

    Private mTitleTop As Integer

    Private mTitleRight As Integer

    Private mTitleFont As Font
    Private mTitleColor As Color
    Private mSelectTitleColor As Color
    Private mMissTitleColor As Color
    Private mRemark As String
    Public Property tbRemark As String
        Get
            Return mRemark
        End Get
        Set(ByVal value As String)
            mRemark = value
        End Set
    End Property

    Private mRemarkLeft As Integer
    Private mRemarkBotton As Integer
    Private mRemarkFont As Font
    Private mRemarkColor As Color
    Private mSelectRemarkColor As Color
    Private mTime As String
    Public Property tbTime As String
        Get
            Return mTime
        End Get
        Set(ByVal value As String)
            mTime = value
        End Set
    End Property

    Private mTimeRight As Integer
    Private mTimeTop As Integer
    Private mTimeFont As Font
    Private mTimeColor As Color
    Private mSelectTimeColor As Color
    Private mCallType As CallType
    Public Property tbCallType As CallType
        Get
            Return mCallType
        End Get
        Set(ByVal value As CallType)
            mCallType = value
        End Set
    End Property

    Private mToCallImage As Image
    Private mToCallImageTop As Integer
    Private mToCallImageRight As Integer
    Private mSelectDeleteImage As Image
    Private mDeleteImage As Image
    Private mDeleteState As ImageState
    Private mDeleteRight As Integer

    Private mAddMouseEvent As Boolean
    Public Event DeleteEvent As EventHandler
    Private mDeleteMouseStates As MouseStates

#Region "NotDistrub"
    Private mIsNotDistrub As Boolean
    Private mImgNotDistrub As Image
#End Region
    Private mIconNeed2Round As Boolean
    ''' <summary>
    ''' Protected so subclasses can read or write the key directly without going through tbKey.
    ''' </summary>
    Protected mKey As String
    Public Property tbKey As String
        Get
            Return mKey
        End Get
        Set(ByVal value As String)
            mKey = value
        End Set
    End Property

    ''' <summary>
    ''' Sets only the flag; mImgNotDistrub is not changed by it.
    ''' </summary>
    Public Property tbNotDistrub As Boolean
        Get
            Return mIsNotDistrub
        End Get

        Set(ByVal value As Boolean)
            mIsNotDistrub = value
        End Set
    End Property

    Public Property tbIconNeed2Round As Boolean
        Get
            Return mIconNeed2Round
        End Get
        Set(ByVal value As Boolean)
            mIconNeed2Round = value
        End Set
    End Property

    ''' <summary>
    ''' Empty override: the base row painting is not called, so no cells or background are drawn by
    ''' this method.
    ''' </summary>
    Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal rowBounds As Rectangle, ByVal rowIndex As Integer, ByVal rowState As DataGridViewElementStates, ByVal isFirstDisplayedRow As Boolean, ByVal isLastVisibleRow As Boolean)
    End Sub


    ''' <summary>
    ''' Signature matches MouseEventHandler, so it can be attached to the grid's MouseMove with
    ''' AddressOf; the body does nothing.
    ''' </summary>
    Private Sub DataGridView_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
    End Sub

    ''' <summary>
    ''' Same handler shape for MouseDown; it has no effect.
    ''' </summary>
    Private Sub DataGridView_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
    End Sub

    ''' <summary>
    ''' Same handler shape for MouseUp; it has no effect.
    ''' </summary>
    Private Sub DataGridView_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
       
    End Sub
End Class
