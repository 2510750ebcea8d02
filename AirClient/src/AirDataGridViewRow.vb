' Draws a list-style DataGridView row and runs a delete animation when the row's delete area is
' clicked. Paint fills an alternating background, draws the icon, title, time, content, an
' optional badge and the delete button, and finishes with a top separator line. Each paint also
' subscribes the row to its grid's MouseMove and MouseDown. MouseMove tracks the pointer over the
' delete rectangle, and a left click inside it starts the animation on a thread-pool thread. Each
' animation frame marshals an invalidate of that rectangle back to the grid.
Imports System.Threading
Imports quameVik
Imports quameVik.Components

Partial Public Class AirDataGridViewRow
    Inherits AirDataGridViewBaseRow
#Region "Properties"
    Private mIconCircleTop As Boolean
    Private mFocusIconTop, mIconTop, mIcon As Image
    Private mIconLeft As Integer
    Private mIconSize As Size
    Public Property tbIcon() As Image
        Get
            Return mIcon
        End Get
        Set(ByVal value As Image)
            mIcon = value
        End Set
    End Property
    Private mText As String
    Private mTextLeft, mTextRight As Integer
    Private mTextFont As Font
    Private mTextColor, mFocusTextColor As Color
    Public Property tbText() As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = value
        End Set
    End Property
    Private mTitle As String
    Private mTitleLeft, mTitleTop, mTitleRight As Integer
    Private mTitleFont As Font
    Private mTitleColor, mFocusTitleColor As Color
    Public Property tbTitle() As String
        Get
            Return mTitle
        End Get
        Set(ByVal value As String)
            mTitle = value
        End Set
    End Property
    Private mTitleNumber As Integer
    Public Property tbTitleNumber() As Integer
        Get
            Return mTitleNumber
        End Get
        Set(ByVal value As Integer)
            mTitleNumber = value
        End Set
    End Property
    Private mTime As String
    Private mTimeRight, mTimeTop As Integer
    Private mTimeFont As Font
    Private mTimeColor, mFocusTimeColor As Color
    Public Property tbTime() As String
        Get
            Return mTime
        End Get
        Set(ByVal value As String)
            mTime = value
        End Set
    End Property
    Private mContent As String
    Private mContentLeft, mContentBotton, mContentRight As Integer
    Private mContentFont As Font
    Private mContentColor, mFocusContentColor As Color
    Public Property tbContent() As String
        Get
            Return mContent
        End Get
        Set(ByVal value As String)
            mContent = value
        End Set
    End Property
    ''' <summary>
    ''' Paint shows the badge only when this number is above zero, so zero or a negative value hides
    ''' it.
    ''' </summary>
    Private mBadgeNumber As Integer
    Private mBadgeFont As Font
    Private mBadgeImage As Image
    Private mBadgeRight As Integer
    Public Property tbBadgeNumber() As Integer
        Get
            Return mBadgeNumber
        End Get
        Set(ByVal value As Integer)
            mBadgeNumber = value
        End Set
    End Property
    Private mRightArrowImage, mFocusRightArrowImage As Image
    Private mRightArrowRight As Integer
    Private mBackListImage, mSelectBackListImage As Image
    Private mBackListRight As Integer
    Private mDeleteImage, mFocusDeleteImage As Image
    Private mDeleteState As ImageState
    Private mDeleteRight As Integer
    ''' <summary>
    ''' The delete rectangle is shared by Paint and the mouse handlers, so clicks and hover are
    ''' tested against the same area the button was drawn in.
    ''' </summary>
    Private mDeleteRectangle As Rectangle
    Private mDeleteMouseStates As MouseStates
    Private mDeleteingImage, mFocusDeleteingImage As Image
    Private mAnimateImage, mFocusAnimateImage As CoreFoundation.AnimateImage
    ''' <summary>
    ''' Guards starting, stopping and reading frames of the delete animation, which run on different
    ''' threads.
    ''' </summary>
    Private lockObj As New Object
    Private mBackListOpenImage, mBackListCloseImage As Image
    Private mBackListSwitchRight As Integer
    Private mBackListSwitchRectangle As Rectangle
    Private mOperation As AirDataGridViewRowOperation
    Public Property tbOperation() As AirDataGridViewRowOperation
        Get
            Return mOperation
        End Get
        Set(ByVal value As AirDataGridViewRowOperation)
            mOperation = value
        End Set
    End Property
    ''' <summary>
    ''' Gates the click handler, so a click in the delete area does nothing unless this is set.
    ''' </summary>
    Private mCanDelete As Boolean
    Public Property tbIconCircleTop() As Boolean
        Get
            Return mIconCircleTop
        End Get
        Set(ByVal value As Boolean)
            mIconCircleTop = value
        End Set
    End Property
    Public Property tbCanDelete() As Boolean
        Get
            Return mCanDelete
        End Get
        Set(ByVal value As Boolean)
            mCanDelete = value
        End Set
    End Property
#End Region
#Region "Events"
    Public Event DeleteEvent As EventHandler
    Public Event BackListEvent As EventHandler
    Public Event OperationHandler As EventHandler
#End Region
#Region "Painte"
    ''' <summary>
    ''' Every call repaints the whole row from the fields above, so changing a property shows only
    ''' after the row is next painted.
    ''' </summary>
    Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal rowBounds As Rectangle, ByVal rowIndex As Integer, ByVal rowState As System.Windows.Forms.DataGridViewElementStates, ByVal isFirstDisplayedRow As Boolean, ByVal isLastVisibleRow As Boolean)
        Dim tgraphics As tbGraphics = New tbGraphics(graphics, rowBounds, clipBounds)
        ' Removing before adding keeps exactly one subscription per grid even though Paint runs
        ' many times, because RemoveHandler without a matching subscription is ignored.
        RemoveHandler DataGridView.MouseMove, AddressOf DataGridView_MouseMove
        AddHandler DataGridView.MouseMove, AddressOf DataGridView_MouseMove
        RemoveHandler DataGridView.MouseDown, AddressOf DataGridView_MouseDown
        AddHandler DataGridView.MouseDown, AddressOf DataGridView_MouseDown
        Dim backColor As Color = Color.White
        Dim lineColor As Color = Color.FromArgb(6, 6, 6)
        ' Rows alternate shades: row 0 gets 248,248,248 and row 1 gets 243,243,243.
        If rowIndex Mod 2 = 0 Then
            backColor = Color.FromArgb(248, 248, 248)
        Else
            backColor = Color.FromArgb(243, 243, 243)
        End If
        ' Selection changes only the separator colour, from near-black to blue.
        If Me.Selected Then
            backColor = backColor
            lineColor = Color.FromArgb(31, 149, 254)
        End If
        tgraphics.FillRectangle(backColor, tgraphics.RowBounds)
        tgraphics.DrawImage(mIcon, 15, 11, 48, 48)
        ' The title fills the upper half below mTitleTop. For a 70-pixel row with mTitleTop 10,
        ' the box is 70\2-10 = 25 pixels tall, and it is mTitleLeft+mTitleRight narrower than the
        ' row.
        CoreFoundation.DrawText(tgraphics.Graphics, mTitle, mTitleFont, mTitleColor, New Rectangle(rowBounds.X + mTitleLeft, rowBounds.Y + mTitleTop, rowBounds.Width - mTitleRight - mTitleLeft, rowBounds.Height \ 2 - mTitleTop), ContentAlignment.MiddleLeft)
        ' The box starts at the row's left edge and is mTimeRight narrower, so right alignment
        ' ends the text mTimeRight pixels from the row's right edge.
        CoreFoundation.DrawText(tgraphics.Graphics, mTime, mTimeFont, mTimeColor, New Rectangle(rowBounds.X, rowBounds.Y + mTimeTop, rowBounds.Width - mTimeRight, rowBounds.Height \ 2 - mTimeTop), ContentAlignment.MiddleRight)
        ' Content starts at the row's vertical middle and runs down to mContentBotton. With a
        ' 70-pixel row and mContentBotton 60, it is 60-35 = 25 pixels tall.
        CoreFoundation.DrawText(tgraphics.Graphics, mContent, mContentFont, mContentColor, New Rectangle(rowBounds.X + mContentLeft, rowBounds.Y + rowBounds.Height \ 2, rowBounds.Width - mContentRight - mContentLeft, mContentBotton - rowBounds.Height \ 2), ContentAlignment.MiddleLeft)
        If mBadgeNumber > 0 Then
            tgraphics.DrawImage(mBadgeImage, rowBounds.Width - mBadgeRight, 15, 26, 26)
            ' The count is centred in the same 26 by 26 box, at 15 pixels below the row top, where
            ' the badge image sits.
            CoreFoundation.DrawText(tgraphics.Graphics, CStr(mBadgeNumber), mBadgeFont, Color.White, New Rectangle(rowBounds.Right - mBadgeRight, rowBounds.Y + 15, 26, 26), ContentAlignment.MiddleCenter)
        End If
        tgraphics.DrawImage(mSelectBackListImage, mBackListRight, 23, 48, 32)
        DrawDeleteButton(tgraphics, mDeleteRectangle, tbSplitStructure.Right, 0, mCanDelete, mDeleteMouseStates, mDeleteState)
        ' A 3-pixel line across the row's top edge separates it from the row above.
        Using linePen As New Pen(lineColor, 3)
            tgraphics.DrawLine(linePen,
                     New Point(tgraphics.RowBounds.Left, tgraphics.RowBounds.Top),
                     New Point(tgraphics.RowBounds.Right, tgraphics.RowBounds.Top))
        End Using
    End Sub
    Private Sub DataGridView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A row can still be subscribed to a grid it no longer belongs to. The handler then
        ' unsubscribes itself from that grid and ignores the event.
        If DataGridView IsNot sender Then
            DetachGridHandlers(TryCast(sender, System.Windows.Forms.DataGridView))
            Return
        End If
        SetMouseRectangle(e.Location, mDeleteRectangle, mDeleteMouseStates)
    End Sub
    Private Sub DataGridView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If DataGridView IsNot sender Then
            DetachGridHandlers(TryCast(sender, System.Windows.Forms.DataGridView))
            Return
        End If
        ' A delete starts only for a left click inside the delete rectangle while deletion is
        ' allowed.
        If e.Button = MouseButtons.Left Then
            If mDeleteRectangle.Contains(e.Location) Then
                If mCanDelete Then
                    StartDelete()
                End If
            End If
        End If
    End Sub
#End Region
#Region "Dispsosal"
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Handlers are detached first so the grid stops calling into a disposed row.
            DetachGridHandlers(DataGridView)
            mFocusIconTop = Nothing
            mIconTop = Nothing
            mIcon = Nothing
            mTextFont = Nothing
            mTitleFont = Nothing
            mTimeFont = Nothing
            mContentFont = Nothing
            mBadgeFont = Nothing
            mBadgeImage = Nothing
            mRightArrowImage = Nothing
            mFocusRightArrowImage = Nothing
            mBackListImage = Nothing
            mSelectBackListImage = Nothing
            mDeleteImage = Nothing
            mFocusDeleteImage = Nothing
            mFocusDeleteingImage = Nothing
            ' The two animations are the only members disposed here. The other images and fonts
            ' are only dereferenced.
            If Not mAnimateImage Is Nothing Then
                mAnimateImage.Dispose()
                mAnimateImage = Nothing
            End If
            If Not mFocusAnimateImage Is Nothing Then
                mFocusAnimateImage.Dispose()
                mFocusAnimateImage = Nothing
            End If
        Finally
            ' The Finally block makes the base Dispose run even if releasing these fields throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region
#Region "Private Method"
    Private Function GetDeleteImage() As Image
        SyncLock lockObj
            ' Reads the current frame under the same lock that StartDelete and StopDelete use, so
            ' the frame is not read while the animation is being started or stopped.
            Return mAnimateImage.CurrentFrame
        End SyncLock
    End Function
    Private Sub DetachGridHandlers(ByVal grid As System.Windows.Forms.DataGridView)
        ' The guard covers both a row with no grid and a sender that is not a DataGridView.
        If grid Is Nothing Then Return
        RemoveHandler grid.MouseMove, AddressOf DataGridView_MouseMove
        RemoveHandler grid.MouseDown, AddressOf DataGridView_MouseDown
    End Sub
    Private Sub StartDelete()
        SyncLock lockObj
            ' If either image is missing, nothing is started or subscribed.
            If mAnimateImage Is Nothing OrElse mDeleteingImage Is Nothing Then Return
            AddHandler mAnimateImage.OnFrameChanged, AddressOf mAnimateImage_OnFrameChanged
            ' The animation runs on a thread-pool thread, so its frame events arrive off the UI
            ' thread.
            ThreadPool.QueueUserWorkItem(AddressOf mAnimateImage.StartAnimation)
        End SyncLock
    End Sub
    Private Sub mAnimateImage_OnFrameChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Invoke moves the Invalidate call onto the grid's UI thread, which redraws only the
            ' delete rectangle. Any exception, such as one from a grid that is gone, is discarded
            ' so the animation thread keeps running.
            DataGridView.Invoke(New Action(Of Rectangle)(AddressOf DataGridView.Invalidate), mDeleteRectangle)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub StopDelete()
        SyncLock lockObj
            If mAnimateImage Is Nothing OrElse mDeleteingImage Is Nothing Then Return
            ' Unsubscribing before stopping means no further frames trigger repaints.
            RemoveHandler mAnimateImage.OnFrameChanged, AddressOf mAnimateImage_OnFrameChanged
            mAnimateImage.StopAnimation()
        End SyncLock
    End Sub
#End Region
End Class
