' Draws an owner-painted context menu of contact rows, each showing a text and a number, rather
' than using ToolStrip items. AddItem appends a row and grows MinimumSize, and OnPaint then stacks
' the rows top to bottom at a fixed row height. The mouse handlers turn the pointer's Y into a row
' index. A click stores that row's text in mSelectedItem and raises OnSelectedChange, and a move
' stores it in mHoverItem. Both texts decide which rows are highlighted on the next repaint.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Menu

Public Class AirContactContextMenuStrip
    Inherits ContextMenuStrip
    ''' <summary>
    ''' Text of the last clicked row. Rows are matched by text, so every row with that same text is
    ''' highlighted together.
    ''' </summary>
    Public mSelectedItem As String
    Dim mHoverItem As String
    Public mItems As List(Of AirContactRow)
    ''' <summary>
    ''' Row geometry in pixels: rows are 166 wide and 44 tall, so row i spans Y from i*44 to
    ''' i*44+44.
    ''' </summary>
    Dim mRowWidth As Integer
    Dim mRowHeight As Integer
    Private mRowBackgroundImage As System.Drawing.Image
    Private mRowSelectBackgroundImage As System.Drawing.Image
    Private mBackgroundImage As System.Drawing.Image
    Dim mTextLeft As Integer
    Dim mTextFont As System.Drawing.Font
    Dim mTextColor As System.Drawing.Color
    Dim mSelectTextColor As System.Drawing.Color
    ''' <summary>
    ''' Splits each row into two parts: the text gets X 15 to 115 (100 px, ellipsized) and the
    ''' number gets X 115 to 166 (51 px).
    ''' </summary>
    Dim mNumberLeft As Integer
    Dim mNumberRight As Integer
    Dim mNumberFont As System.Drawing.Font
    Dim mNumberColor As System.Drawing.Color
    Dim mSelectNumberColor As System.Drawing.Color
    Public Event OnSelectedChange As EventHandler(Of quameVik.Android.AirEventArgs)
    Public Sub New()
        MyBase.New()
        mItems = New List(Of AirContactRow)
        mRowWidth = 166
        mRowHeight = 44
        mRowBackgroundImage = Global.AirClient.My.Resources.Resource.contact_context_menu_bg
        mRowSelectBackgroundImage = Global.AirClient.My.Resources.Resource.contact_context_menu_select_bg
        mBackgroundImage = Global.AirClient.My.Resources.Resource.contact_context_menu_bg


        mTextLeft = 15
        mTextFont = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular)
        mTextColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(79, Byte), CType(94, Byte))
        mSelectTextColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(255, Byte), CType(255, Byte))

        mNumberLeft = 115
        mNumberRight = 110
        mNumberFont = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular)
        mNumberColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(214, Byte), CType(24, Byte))
        mSelectNumberColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(255, Byte), CType(255, Byte))
    End Sub

    ''' <summary>
    ''' Does not invalidate, so rows added while the menu is showing appear only on the next
    ''' repaint. The menu takes the height of its rows (it holds no items to size it by).
    ''' </summary>
    Public Sub AddItem(mText As String, mNumber As Integer)
        mItems.Add(New AirContactRow(mText, mNumber))
        ' For example, three rows give a minimum size of 166 by 132.
        Me.MinimumSize = New Size(Me.mRowWidth, Me.mItems.Count * Me.mRowHeight)
    End Sub
    Public Sub ClearItem()
        mItems.Clear()
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Left empty so the base background is not drawn; OnPaint covers the client area with
    ''' mBackgroundImage instead.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Left empty so no grip is drawn over the custom rows.
    ''' </summary>
    Protected Overrides Sub OnPaintGrip(e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        ' Drawn before the empty check, so a menu with no rows still shows its background.
        g.DrawImage(Me.mBackgroundImage, Me.ClientRectangle)
        If Me.mItems.Count <= 0 Then
            Return
        End If
        For i As Integer = 0 To Me.mItems.Count - 1
            Dim row As AirContactRow = Me.mItems.Item(i)
            Dim rect As New Rectangle(0, i * Me.mRowHeight, Me.mRowWidth, Me.mRowHeight)
            ' A row is highlighted when its text equals either the clicked text or the hovered
            ' text.
            Dim selected As Boolean = String.Equals(row.Text, Me.mSelectedItem) OrElse String.Equals(row.Text, Me.mHoverItem)
            If selected Then
                g.DrawImage(Me.mRowSelectBackgroundImage, rect)
            Else
                g.DrawImage(Me.mRowBackgroundImage, rect)
            End If
            Dim textRect As New Rectangle(Me.mTextLeft, rect.Top, Me.mNumberLeft - Me.mTextLeft, rect.Height)
            TextRenderer.DrawText(g, row.Text, Me.mTextFont, textRect, If(selected, Me.mSelectTextColor, Me.mTextColor), TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Dim numberRect As New Rectangle(Me.mNumberLeft, rect.Top, Me.mRowWidth - Me.mNumberLeft, rect.Height)
            TextRenderer.DrawText(g, row.Number.ToString(), Me.mNumberFont, numberRect, If(selected, Me.mSelectNumberColor, Me.mNumberColor), TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
        Next
    End Sub

    Protected Overrides Sub OnMouseDown(e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' Integer division finds the row under the pointer; for example, Y 100 \ 44 gives row 2.
        ' The range check ignores points below the last row.
        Dim y = e.Y \ Me.mRowHeight
        If y >= 0 AndAlso y < Me.mItems.Count Then
            Me.mSelectedItem = Me.mItems.Item(y).Text
            RaiseEvent OnSelectedChange(Me, New quameVik.Android.AirEventArgs(Me.mSelectedItem))
            Me.SetStyle(ControlStyles.UserPaint, True)
            Me.Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim y = e.Y \ Me.mRowHeight
        If y >= 0 AndAlso y < Me.mItems.Count Then
            Me.mHoverItem = Me.mItems.Item(y).Text
            Me.SetStyle(ControlStyles.UserPaint, True)
            Me.Invalidate()
        ElseIf Me.mHoverItem IsNot Nothing Then
            Me.mHoverItem = Nothing
            Me.Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(e As System.EventArgs)
        MyBase.OnMouseLeave(e)
        ' Leaving the menu drops the hover highlight but keeps the clicked selection.
        Me.mHoverItem = Nothing
        Me.Invalidate()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            ' Only the two fonts built in the constructor are disposed here.
            If Me.mTextFont IsNot Nothing Then Me.mTextFont.Dispose()
            If Me.mNumberFont IsNot Nothing Then Me.mNumberFont.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

''' <summary>
''' Holds one row's display text and number; AddItem creates one per call.
''' </summary>
Public Class AirContactRow
    Private mText As String
    Private mNumber As Integer

    Public Property Text As String
        Get
            Return Me.mText
        End Get
        Set(value As String)
            Me.mText = value
        End Set
    End Property

    Public Property Number As Integer
        Get
            Return Me.mNumber
        End Get
        Set(value As Integer)
            Me.mNumber = value
        End Set
    End Property

    Public Sub New(mText As String, mNumber As Integer)
        Me.mText = mText
        Me.mNumber = mNumber
    End Sub
End Class
