' Draws one call-record row of a DataGridView by hand and turns clicks on its delete image into a
' DeleteEvent. Callers fill the tb properties. Paint then draws, in order, the background scaled
' to the row height, the avatar, the title, the remark, the delete image, the time with an
' optional do-not-disturb marker, and the call image, each placed from the position fields and the
' row's bounds. On its first paint the row hooks the grid's mouse events. Those handlers share
' mDeleteMouseStates and mDeleteState: MouseMove records whether the pointer is over the delete
' area, MouseDown snapshots that, and MouseUp raises DeleteEvent only when both still read 1.
Imports quameVik.Android
Imports quameVik.Components

Partial Public Class tbDataGridViewCallRecordsRow
    Inherits DataGridViewRow

    ''' <summary>
    ''' Raised from MouseUp, with this row as sender, once both a press and a release land on the
    ''' delete area of the selected row.
    ''' </summary>
    Public Event DeleteEvent As EventHandler

    Public Overloads Property tbBackgroundImage As Image '背景图片
        Get
            ' Never returns Nothing: a missing image is replaced by a 1 x 1 bitmap, which Paint
            ' then stretches to 1 pixel wide by the row height.
            If Me.mBackgroundImage Is Nothing Then
                Me.mBackgroundImage = New Bitmap(1, 1)
            End If
            Return Me.mBackgroundImage
        End Get
        Set(ByVal value As Image)
            Me.mBackgroundImage = value
        End Set
    End Property

    Public Property tbSplit As String '分隔符

    ''' <summary>
    ''' When set, Paint uses it as the background of a selected row. When Nothing, a selected row
    ''' also uses tbBackgroundImage.
    ''' </summary>
    Public Overloads Property tbSelectBackgroundImage As Image '背景图片
        Get
            Return Me.mSelectBackgroundImage
        End Get
        Set(ByVal value As Image)
            Me.mSelectBackgroundImage = value
        End Set
    End Property

    Public Overloads Property tbIcon As Image '图片
        Get
            Return Me.mIcon
        End Get
        Set(ByVal value As Image)
            Me.mIcon = value
        End Set
    End Property

    Public Property tbTitle As String '标题
        Get
            Return Me.mTitle
        End Get
        Set(ByVal value As String)
            Me.mTitle = value
        End Set
    End Property

    Public Property tbRemark As String '备注名
        Get
            Return Me.mRemark
        End Get
        Set(ByVal value As String)
            Me.mRemark = value
        End Set
    End Property

    Public Property tbTime As String
        Get
            Return Me.mTime
        End Get
        Set(ByVal value As String)
            Me.mTime = value
        End Set
    End Property

    Public Property tbCallType As CallType '通话类型
        Get
            Return Me.mCallType
        End Get
        Set(ByVal value As CallType)
            Me.mCallType = value
        End Set
    End Property

    Public Property tbKey As String
        Get
            Return Me.mKey
        End Get
        Set(ByVal value As String)
            Me.mKey = value
        End Set
    End Property


    ''' <summary>
    ''' Paint draws the do-not-disturb marker beside the time only when this is True and
    ''' mImgNotDistrub is also set.
    ''' </summary>
    Public Property tbNotDistrub As Boolean
        Get
            Return Me.mIsNotDistrub
        End Get
        Set(ByVal value As Boolean)
            Me.mIsNotDistrub = value
        End Set
    End Property


    Private mBackgroundImage As Image '背景图片
    Private mSelectBackgroundImage As Image
    ''' <summary>
    ''' Holds the row-height copies of the selected and unselected backgrounds that Paint builds and
    ''' redraws.
    ''' </summary>
    Private mSelectIconTop As Image
    Private mIconTop As Image
    '头像
    Private mIcon As Image
    Private mIconLeft As Integer
    Private mIconSize As Size

    '标题
    Private mTitle As String 'VCard的名称
    Private mTitleLeft As Integer
    Private mTitleTop As Integer
    Private mTitleRight As Integer
    Private mTitleFont As Font
    Private mTitleColor As Color
    Private mSelectTitleColor As Color
    Private mMissTitleColor As Color

    '备注名
    Private mRemark As String '备注名
    Private mRemarkLeft As Integer
    Private mRemarkBotton As Integer
    Private mRemarkFont As Font
    Private mRemarkColor As Color
    Private mSelectRemarkColor As Color
    '时间
    Private mTime As String
    Private mTimeRight As Integer
    Private mTimeTop As Integer
    Private mTimeFont As Font
    Private mTimeColor As Color
    Private mSelectTimeColor As Color

    '通话类型
    Private mCallType As CallType  '通话类型
    Private mToCallImage As Image '电话图片
    Private mToCallImageTop As Integer  ' 电话左上角位置
    Private mToCallImageRight As Integer  ' 电话左上角位置
    '删除按钮
    Private mSelectDeleteImage As Image
    Private mDeleteImage As Image
    ''' <summary>
    ''' Copy of mDeleteMouseStates taken at MouseDown. MouseUp compares it with the state at
    ''' release.
    ''' </summary>
    Private mDeleteState As ImageState
    Private mDeleteRight As Integer
    ''' <summary>
    ''' Set once Paint has hooked the grid's mouse events, so that later paints don't add the
    ''' handlers again.
    ''' </summary>
    Private mAddMouseEvent As Boolean
    ''' <summary>
    ''' Delete-area state from the last MouseMove: 1 while this row is selected and the pointer is
    ''' over the delete image, Normal when the row is selected but the pointer is elsewhere, and
    ''' None when the row is not selected.
    ''' </summary>
    Private mDeleteMouseStates As MouseStates
    '免打扰按钮
    Private mIsNotDistrub As Boolean
    Private mImgNotDistrub As Image

    Private mIconNeed2Round As Boolean

    Public Property tbIconNeed2Round As Boolean
        Get
            Return Me.mIconNeed2Round
        End Get
        Set(ByVal value As Boolean)
            Me.mIconNeed2Round = value
        End Set
    End Property

    Protected mKey As String

    Protected Overrides Sub Paint(
        ByVal graphics As System.Drawing.Graphics,
        ByVal clipBounds As System.Drawing.Rectangle,
        ByVal rowBounds As System.Drawing.Rectangle,
        ByVal rowIndex As Integer,
        ByVal rowState As System.Windows.Forms.DataGridViewElementStates,
        ByVal isFirstDisplayedRow As Boolean,
        ByVal isLastVisibleRow As Boolean)

        ' Puts the cursor back to Default on every paint. MouseMove sets it to Hand again while
        ' the pointer is over the delete area.
        Me.DataGridView.Cursor = Cursors.Default

        If Me.mSelectBackgroundImage IsNot Nothing Then
            ' The scaled background is rebuilt only when this row is the first displayed one.
            ' Otherwise the image this row built last time is drawn again. Either is drawn at the
            ' row's top, the image being (source width) x the row's height.
            If isFirstDisplayedRow Then
                If rowState.HasFlag(DataGridViewElementStates.Selected) Then
                    Me.mSelectIconTop = Me.mSelectBackgroundImage.GetThumbnailImage(Me.mSelectBackgroundImage.Width, rowBounds.Height, Nothing, Nothing)
                    Call graphics.DrawImage(Me.mSelectIconTop, 0, rowBounds.Top)
                Else
                    Me.mIconTop = Me.tbBackgroundImage.GetThumbnailImage(Me.tbBackgroundImage.Width, rowBounds.Height, Nothing, Nothing)
                    Call graphics.DrawImage(Me.mIconTop, 0, rowBounds.Top)
                End If
            Else
                If rowState.HasFlag(DataGridViewElementStates.Selected) Then
                    Call graphics.DrawImage(Me.mSelectIconTop, 0, rowBounds.Top)
                Else
                    Call graphics.DrawImage(Me.mIconTop, 0, rowBounds.Top)
                End If
            End If
        Else
            If isFirstDisplayedRow Then
                If rowState.HasFlag(DataGridViewElementStates.Selected) Then
                    Me.mSelectIconTop = Me.tbBackgroundImage.GetThumbnailImage(Me.tbBackgroundImage.Width, rowBounds.Height, Nothing, Nothing)
                    Call graphics.DrawImage(Me.mSelectIconTop, 0, rowBounds.Top)
                Else
                    Me.mIconTop = Me.tbBackgroundImage.GetThumbnailImage(Me.tbBackgroundImage.Width, rowBounds.Height, Nothing, Nothing)
                    Call graphics.DrawImage(Me.mIconTop, 0, rowBounds.Top)
                End If
            Else
                If rowState.HasFlag(DataGridViewElementStates.Selected) Then
                    Call graphics.DrawImage(Me.mSelectIconTop, 0, rowBounds.Top)
                Else
                    Call graphics.DrawImage(Me.mIconTop, 0, rowBounds.Top)
                End If
            End If
        End If

        ' Drawn unscaled from mIconLeft at the row's top and clipped to mIconSize, so a larger
        ' image is cut rather than shrunk.
        If Me.mIcon IsNot Nothing Then
            '头像

            Call graphics.DrawImageUnscaledAndClipped(Me.mIcon, New Rectangle(
                New Point(Me.mIconLeft, rowBounds.Top),
                Me.mIconSize))
        End If

        ' The title box keeps clear of the avatar plus a 20-pixel gap: with mTitleLeft 60,
        ' mTitleRight 300 and an icon 40 wide, the box is 300 - 60 - 40 - 20 = 180 pixels. A
        ' missed call uses mMissTitleColor even when selected. Otherwise the selection state picks
        ' the color.
        If Not String.IsNullOrEmpty(Me.tbTitle) Then
            '标题
            Call TextRenderer.DrawText(graphics, Me.tbTitle,
                                 If(Me.mCallType = CallType.Missed, Me.mTitleFont, Me.mTitleFont), New Rectangle(
                                 New Point(Me.mTitleLeft, rowBounds.Top + Me.mTitleTop),
                                 New Size(Me.mTitleRight - Me.mTitleLeft - Me.mIconSize.Width - 20, 100)),
                                 If(Me.mCallType = CallType.Missed, Me.mMissTitleColor,
                                    If(rowState.HasFlag(DataGridViewElementStates.Selected), Me.mSelectTitleColor, Me.mTitleColor)), TextFormatFlags.Left Or TextFormatFlags.Top)

        End If

        ' Placed mRemarkBotton pixels above the row's bottom, in a box as wide as mTitleRight -
        ' mTitleLeft with no avatar deduction.
        If Not String.IsNullOrEmpty(Me.tbRemark) Then
            '备注名
            Call TextRenderer.DrawText(graphics, Me.mRemark, Me.mRemarkFont, New Rectangle(
                                 New Point(Me.mRemarkLeft, rowBounds.Bottom - Me.mRemarkBotton),
                                 New Size(Me.mTitleRight - Me.mTitleLeft, 100)), If(rowState.HasFlag(DataGridViewElementStates.Selected), Me.mSelectRemarkColor, Me.mRemarkColor), TextFormatFlags.Left Or TextFormatFlags.Top)
        End If

        ' The image's right edge sits 36 pixels left of mDeleteRight. Its top sits 52 pixels above
        ' the row bottom when tbRemark is not Nothing, which includes an empty string, and 48
        ' otherwise. For example, a row ending at 200 with a remark puts the image's top at 148.
        If Me.mDeleteImage IsNot Nothing Then
            '删除图片
            Call graphics.DrawImageUnscaledAndClipped(Me.mDeleteImage, New Rectangle(
                                 New Point(Me.mDeleteRight - Me.mDeleteImage.Width - 36, rowBounds.Bottom - If(Me.tbRemark IsNot Nothing, 52, 48)),
                                                      Me.mDeleteImage.Size))
        End If

        ' Drawn on top of the delete image at the same origin, and that origin is computed from
        ' mDeleteImage's width.
        If Me.mSelectDeleteImage IsNot Nothing Then
            '删除图片
            Call graphics.DrawImageUnscaledAndClipped(Me.mSelectDeleteImage, New Rectangle(
                                 New Point(Me.mDeleteRight - Me.mDeleteImage.Width - 36, rowBounds.Bottom - If(Me.tbRemark IsNot Nothing, 52, 48)),
                                                      Me.mSelectDeleteImage.Size))
        End If

        ' Nothing in the time area, marker included, is drawn when mTime is empty.
        If Not String.IsNullOrEmpty(Me.mTime) Then
            '时间
            If Me.mIsNotDistrub AndAlso Me.mImgNotDistrub IsNot Nothing Then
                ' The star sits 8 pixels left of the marker image in a fixed color, and the time
                ' moves 50 pixels in from mTimeRight to make room. With mTimeRight 400, a 16-pixel
                ' image and text 60 wide, the star is at 366, the image at 374 and the time at
                ' 290.
                Call TextRenderer.DrawText(graphics, "*", Me.mTimeFont, New Rectangle(
                           New Point(Me.mTimeRight - 10 - Me.mImgNotDistrub.Width - 8, rowBounds.Top + Me.mTimeTop + 2),
                           Me.mImgNotDistrub.Size), Color.FromArgb(145, 107, 1), TextFormatFlags.Left Or TextFormatFlags.Top)
                '免打扰图片
                Call graphics.DrawImageUnscaledAndClipped(Me.mImgNotDistrub, New Rectangle(
                                 New Point(Me.mTimeRight - 10 - Me.mImgNotDistrub.Width, rowBounds.Top + Me.mTimeTop + 6),
                                                      Me.mImgNotDistrub.Size))
                Call TextRenderer.DrawText(graphics, Me.mTime, Me.mTimeFont, New Rectangle(
                                 New Point(Me.mTimeRight - 38 - 12 - TextRenderer.MeasureText(Me.mTime, Me.mTimeFont).Width,
                                           rowBounds.Top + Me.mTimeTop),
                                           New Size(TextRenderer.MeasureText(Me.mTime, Me.mTimeFont).Width, 30)),
                                                      If(rowState.HasFlag(DataGridViewElementStates.Selected), Me.mSelectTimeColor, Me.mTimeColor), TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)

            Else
                ' Without the marker, the time is right-aligned by measuring it: its box ends 16
                ' pixels left of mTimeRight, so with mTimeRight 400, text 60 wide starts at 324.
                Call TextRenderer.DrawText(graphics, Me.mTime, Me.mTimeFont, New Rectangle(
                                 New Point(Me.mTimeRight - 16 - TextRenderer.MeasureText(Me.mTime, Me.mTimeFont).Width,
                                           rowBounds.Top + Me.mTimeTop),
                                           New Size(TextRenderer.MeasureText(Me.mTime, Me.mTimeFont).Width, 30)),
                                                      If(rowState.HasFlag(DataGridViewElementStates.Selected), Me.mSelectTimeColor, Me.mTimeColor), TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)

            End If
        End If

        ' The image's right edge sits 16 pixels left of mToCallImageRight, and its top is
        ' mToCallImageTop pixels into the row.
        If Me.mToCallImage IsNot Nothing Then
            '电话图片
            Call graphics.DrawImageUnscaledAndClipped(Me.mToCallImage, New Rectangle(
                 New Point(Me.mToCallImageRight - Me.mToCallImage.Width - 16,
                           rowBounds.Top + Me.mToCallImageTop),
                               Me.mToCallImage.Size))
        End If

        ' Subscribes once per row object, on its first paint. The handlers go on the whole grid
        ' until the row leaves it, so every painted row gets every grid mouse event.
        If Not Me.mAddMouseEvent Then

            AddHandler Me.DataGridView.MouseMove, AddressOf Me.DataGridView_MouseMove
            AddHandler Me.DataGridView.MouseDown, AddressOf Me.DataGridView_MouseDown
            AddHandler Me.DataGridView.MouseUp, AddressOf Me.DataGridView_MouseUp
            Me.mAddMouseEvent = True
        End If


    End Sub

#Region "删除图像鼠标离开与进入事件处理"
    Private Sub DataGridView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Every hooked row runs this for each move over the grid, so unselected rows reset their
        ' own state to None here.
        If Me.Detached(sender) Then Return
        If Me.Selected Then
            ' The X band matches the drawn delete image. The Y band is measured from the row's
            ' top as shown. With a remark, this is 32 < Y - top < 74.
            If e.X > Me.mDeleteRight - Me.mDeleteImage.Width - 36 AndAlso e.X < Me.mDeleteRight - 36 AndAlso e.Y > Me.DataGridView.GetRowDisplayRectangle(Me.Index, False).Top + 32 AndAlso e.Y < Me.DataGridView.GetRowDisplayRectangle(Me.Index, False).Top + If(Me.tbRemark IsNot Nothing, 52, 48) + 22 Then
                Me.DataGridView.Cursor = Cursors.Hand
                ' 1 is the value MouseUp checks for, and it is the only state that leads to
                ' DeleteEvent.
                Me.mDeleteMouseStates = 1
                Return
            End If

            ' Selected but outside the band: this clears both the hand cursor and the pending
            ' delete, which cancels a press that drags off the image.
            Me.DataGridView.Cursor = Cursors.Default
            Me.mDeleteMouseStates = MouseStates.Normal
        Else
            Me.mDeleteMouseStates = MouseStates.None
            Me.DataGridView.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub DataGridView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Snapshots the state at press time, so that a release counts only if the press also
        ' started on the delete area.
        Me.mDeleteState = Me.mDeleteMouseStates
    End Sub

    Private Sub DataGridView_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.Detached(sender) Then Return
        ' Both the press snapshot and the current state must be 1. Pressing elsewhere and
        ' releasing on the image raises nothing, and so does pressing on the image and moving off
        ' it before release.
        If Me.mDeleteState = Me.mDeleteMouseStates AndAlso Me.mDeleteState = 1 Then
            RaiseEvent DeleteEvent(Me, New EventArgs)
        End If
    End Sub
#End Region

End Class
