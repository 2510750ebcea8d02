Partial Public Class AirDataGridViewRow

    ''' <summary>An app's row, 70 high: icon at the left, title and time over the content, the red unread badge at the right; the Right values are distances from the row's right edge.</summary>
    Public Sub New()
        Me.Height = 70
        mTitleFont = New Font("Arial", 10, FontStyle.Bold)
        mTimeFont = New Font("Arial", 8)
        mContentFont = New Font("Arial", 9)
        mBadgeFont = New Font("Arial", 8)
        mTitleColor = Color.FromArgb(51, 51, 51)
        mTimeColor = Color.FromArgb(153, 153, 153)
        mContentColor = Color.FromArgb(102, 102, 102)
        mTitleLeft = 75 : mTitleTop = 8 : mTitleRight = 130
        mTimeTop = 8 : mTimeRight = 55
        mContentLeft = 75 : mContentRight = 60 : mContentBotton = 62
        mBadgeRight = 45
        mBadgeImage = New Bitmap(26, 26)
        Using g As Graphics = Graphics.FromImage(mBadgeImage)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.FillEllipse(Brushes.Red, 1, 1, 24, 24)
        End Using
    End Sub

    ''' <summary>
    ''' The delete button, mDeleteRight from the row's right edge (or from its left one): rect keeps its
    ''' place in the grid for the mouse; it is drawn only when the row can be deleted, focused under the
    ''' mouse and as the running animation while deleting.
    ''' </summary>
    Private Sub DrawDeleteButton(ByVal tg As tbGraphics, ByRef rect As Rectangle, ByVal split As tbSplitStructure, ByVal top As Integer,
                                 ByVal canDelete As Boolean, ByVal states As MouseStates, ByVal state As ImageState)
        Dim img As Image = If(states = MouseStates.Hover AndAlso mFocusDeleteImage IsNot Nothing, mFocusDeleteImage, mDeleteImage)
        If img Is Nothing Then Return
        Dim x As Integer = If(split = tbSplitStructure.Right, tg.RowBounds.Width - mDeleteRight - img.Width, mDeleteRight)
        Dim y As Integer = top + (tg.RowBounds.Height - img.Height) \ 2
        rect = New Rectangle(tg.RowBounds.X + x, tg.RowBounds.Y + y, img.Width, img.Height)
        If Not canDelete Then Return
        If mAnimateImage IsNot Nothing AndAlso mDeleteingImage IsNot Nothing AndAlso state = ImageState.Focus Then img = GetDeleteImage()
        tg.DrawImage(img, x, y, img.Width, img.Height)
    End Sub

    ''' <summary>Hover while the point is on the rectangle, else Normal; the grid repaints it when that changes.</summary>
    Private Sub SetMouseRectangle(ByVal pt As Point, ByVal rect As Rectangle, ByRef states As MouseStates)
        Dim now As MouseStates = If(rect.Contains(pt), MouseStates.Hover, MouseStates.Normal)
        If now = states Then Return
        states = now
        DataGridView.Invalidate(rect)
    End Sub
End Class
