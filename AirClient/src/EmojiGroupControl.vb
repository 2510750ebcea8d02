''' <summary>
''' Draws a grid of 24-by-24 emoji cells, spaced one pixel apart for a 25-pixel pitch, by tiling a
''' background image across the whole control. Moving the mouse snaps the pointer to the top-left
''' corner of its cell and invalidates only that cell. Leaving the control invalidates the cell at
''' the origin. A mouse press turns the pointer into a column and row and raises EmojiSelected with
''' a row-major index of 23 cells per row. Hit testing and painting both read the cell size set in
''' the constructor.
''' </summary>
Public Class EmojiGroupControl
    Inherits Control

    ' Fields
    Private mType As EmojiGroupType
    Private mEmojiBackgroud As Image
    Private mXIndex As Integer
    Private mYIndex As Integer
    Private mOneEmojiSize As Size
    Private mRowEmojiCount As Integer

    Public Event EmojiSelected As EventHandler(Of quameVik.Android.AirEventArgs(Of Integer))

    Public Sub New(egtType As EmojiGroupType)
        Me.mType = egtType
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

        ' The path is a plain concatenation, so WorkPath must already end with a directory
        ' separator. Image.FromFile throws if the file is missing.
        Me.mEmojiBackgroud = Image.FromFile(String.Format("{0}mouse-area.gif", AirClient.Configer.WorkPath))
        ' The index assumes at most 23 columns. In a wider control, column 23 of row 0 yields 23,
        ' the same index as column 0 of row 1.
        Me.mRowEmojiCount = 23
        Me.mOneEmojiSize = New Size(24, 24)
        AddHandler Me.MouseMove, AddressOf ucEmoji_MouseMove
        AddHandler Me.MouseDown, AddressOf ucEmoji_MouseDown
        AddHandler Me.MouseLeave, AddressOf ucEmoji_MouseLeave

        Me.Cursor = Cursors.Hand
    End Sub

    ' Properties
    Public ReadOnly Property Type As EmojiGroupType
        Get
            Return Me.mType
        End Get
    End Property

    ' Events
    Private Sub ucEmoji_MouseMove(sender As Object, e As MouseEventArgs)
        ' Integer division snaps the pointer to its cell origin: with a pitch of 25, X = 60 gives
        ' 60 \ 25 = 2, then 2 * 25 = 50.
        Dim tmpX As Integer = (e.X \ (mOneEmojiSize.Width + 1)) * (mOneEmojiSize.Width + 1)
        Dim tmpY As Integer = (e.Y \ (mOneEmojiSize.Height + 1)) * (mOneEmojiSize.Height + 1)

        RefreshBorder(tmpX, tmpY)
    End Sub

    Private Sub ucEmoji_MouseDown(sender As Object, e As MouseEventArgs)
        Dim tmpX As Integer = (e.X \ (mOneEmojiSize.Width + 1)) * (mOneEmojiSize.Width + 1)
        Dim tmpY As Integer = (e.Y \ (mOneEmojiSize.Height + 1)) * (mOneEmojiSize.Height + 1)

        mXIndex = tmpX \ (mOneEmojiSize.Width + 1)
        mYIndex = tmpY \ (mOneEmojiSize.Height + 1)

        ' With a 24x24 emoji the pitch is 25, so a click at (60, 30) gives column 2 and row 1. The
        ' index is then 1 * 23 + 2 = 25.
        RaiseEvent EmojiSelected(Me, New quameVik.Android.AirEventArgs(Of Integer)((mYIndex * Me.mRowEmojiCount) + mXIndex))
    End Sub

    Private Sub ucEmoji_MouseLeave(sender As Object, e As EventArgs)
        RefreshBorder(0, 0)
    End Sub

    Private Sub RefreshBorder(inX As Integer, inY As Integer)
        Dim lo_Point As New Point(inX, inY)
        ' Invalidating a single pitch-sized rectangle makes OnPaint redraw only that cell, not the
        ' whole grid.
        Me.Invalidate(New Rectangle(lo_Point, New Size(mOneEmojiSize.Width + 1, mOneEmojiSize.Height + 1)))
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        Dim width As Integer = Me.Width
        Dim height As Integer = Me.Height

        Dim oneWidth As Integer = mOneEmojiSize.Width
        Dim oneHeight As Integer = mOneEmojiSize.Height

        ' Drawing Borders
        Dim rect As Rectangle
        rect.Width = oneWidth + 1
        rect.Height = oneHeight + 1

        ' The loops cover the control in 25-pixel steps. A partial cell at the right or bottom
        ' edge is still drawn and is clipped by the control bounds.
        For x As Integer = 0 To width - 1 Step oneWidth + 1
            For y As Integer = 0 To height - 1 Step oneHeight + 1
                rect.Location = New Point(x, y)
                e.Graphics.DrawImage(Me.mEmojiBackgroud, rect)
            Next
        Next
    End Sub
End Class
