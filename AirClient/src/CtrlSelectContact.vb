' Draws one selected contact as a small chip showing the name, with a close button in a 23-pixel
' strip on the right. Mouse moves switch the item in and out of a delete state when the pointer
' enters or leaves that strip, and each change repaints the item. A click in the delete state
' raises ItemDeleted with the contact and the item itself, so the owner can remove it. Hovering
' shows the phone number as a tooltip. Leaving the item clears the hover and delete states, unless
' the pointer is over MyMainForm.AddrBarForm. ContactSelectInfo is the plain record holding the
' name, phone number and id.
Partial Public Class CtrlSelectContactItem
    Inherits Control

    Private mContact As ContactSelectInfo
    ''' <summary>
    ''' Shared by every item and built from the current theme on the first paint, so later items
    ''' reuse that same border color.
    ''' </summary>
    Private Shared mPenBorder As Pen = Nothing
    Private mFontText As Font
    Private mContactName As String
    Private mIsHover As Boolean
    Private mIsOnDelete As Boolean
    Private mTooltip As ToolTip

    Public Delegate Sub ItemDeletedHandler(contact As ContactSelectInfo, sender As CtrlSelectContactItem)

    Public Event ItemDeleted As ItemDeletedHandler

    Public ReadOnly Property ContactSelectInfo() As ContactSelectInfo
        Get
            Return mContact
        End Get
    End Property

    Public Sub New(ByVal contractInfo As ContactSelectInfo)
        InitializeComponent()
        mContact = contractInfo
        mFontText = MyMainForm.Font

        mIsOnDelete = False
        mIsHover = False

        ' The name is copied once here, so the painted text does not follow later changes to the
        ' contact's Name.
        mContactName = ContactSelectInfo.Name

        mTooltip = New ToolTip()
        mTooltip.ShowAlways = True

        ' These handlers carry the whole hover and delete state machine; OnPaint only reads the
        ' flags they set.
        AddHandler MouseClick, AddressOf OnMyMouseClick
        AddHandler MouseHover, AddressOf OnMyMouseHover
        AddHandler MouseLeave, AddressOf OnMyMouseLeave
        AddHandler MouseMove, AddressOf OnMyMouseMove
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If mContact Is Nothing Then
            Return
        End If

        Dim g = e.Graphics

        ' Draw background
        If Not mIsOnDelete Then
            Using brushBack As New SolidBrush(Color.FromArgb(AppThemes.Current.ContactSelectBackgroundA, _
                                                                AppThemes.Current.ContactSelectBackgroundR, _
                                                                AppThemes.Current.ContactSelectBackgroundG, _
                                                                AppThemes.Current.ContactSelectBackgroundB))
                g.FillRectangle(brushBack, New Rectangle(0, 0, Width, Height))
            End Using
        End If


        ' Draw border
        If mPenBorder Is Nothing Then
            mPenBorder = New Pen(Color.FromArgb(AppThemes.Current.ContactSelectBorderA, _
                                                    AppThemes.Current.ContactSelectBorderR, _
                                                    AppThemes.Current.ContactSelectBorderG, _
                                                    AppThemes.Current.ContactSelectBorderB))
        End If

        ' The top and bottom lines sit one pixel inside the edges (y = 1 and Height - 2), while
        ' the side lines run on the outer columns.
        g.DrawLine(mPenBorder, New Point(0, 1), New Point(Width, 1))
        g.DrawLine(mPenBorder, New Point(0, 0), New Point(0, Height - 1))
        g.DrawLine(mPenBorder, New Point(Width - 1, 0), New Point(Width - 1, Height - 1))
        g.DrawLine(mPenBorder, New Point(0, Height - 2), New Point(Width, Height - 2))

        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        ' Draw Contact Name
        DrawText(g, mContactName, mFontText, New Rectangle(16, 0, Width - 24, Height), AppThemes.Current.ContactSelectTextColor)

        ' Draw Remove Button
        If mIsOnDelete Then
            g.SmoothingMode = Drawing2D.SmoothingMode.None

            ' This 23 by 22 area lines up with the 23-pixel hit strip tested in OnMyMouseMove.
            g.DrawImage(My.Resources.search_close_over, New Rectangle(Width - 23, 0, 23, 22))
        Else
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            DrawText(g, "", My.Resources.General_text_10b, New Rectangle(Width - 23, 0, 23, 22), AppThemes.Current.ContactSelectCloseTextColor)
        End If
    End Sub

    Protected Sub OnMyMouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Clicks outside the close strip do nothing, because mIsOnDelete is only true while the
        ' pointer is in that strip.
        If mIsOnDelete Then
            RaiseEvent ItemDeleted(mContact, Me)
        End If
    End Sub

    Protected Sub OnMyMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim flag As Boolean = False

        ' With Width = 150, any X from 127 up counts as the close button.
        If e.X >= Width - 23 Then
            If Cursor = Cursors.Arrow Then
                Cursor = Cursors.Hand
                flag = True
            End If

            If mIsOnDelete = False Then
                mIsOnDelete = True
                flag = True
            End If
        Else
            If Cursor = Cursors.Hand Then
                Cursor = Cursors.Arrow
                flag = True
            End If

            If mIsOnDelete = True Then
                mIsOnDelete = False
                flag = True
            End If
        End If

        ' The flag limits repaints to real changes of cursor or state, so plain movement inside
        ' one zone draws nothing.
        If flag Then
            Invalidate()
        End If
    End Sub

    Protected Sub OnMyMouseHover(ByVal sender As Object, ByVal e As EventArgs)
        ' The tooltip is set only once per hover period, because mIsHover stays true until
        ' OnMyMouseLeave clears it.
        If Not mIsHover Then
            mIsHover = True

            Dim s = Me.ContactSelectInfo.PhoneNumber
            mTooltip.SetToolTip(Me, s)

            Invalidate()
        End If
    End Sub

    Protected Sub OnMyMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        ' The address bar's bounds are converted to screen coordinates so they can be compared
        ' with Cursor.Position. Inside that area, only the delete state is dropped and the hover
        ' state is kept.
        If MyMainForm.RectangleToScreen(MyMainForm.AddrBarForm.Bounds).Contains(Cursor.Position) Then
            If mIsOnDelete Then
                mIsOnDelete = False
                Invalidate()
            End If
            Return
        End If

        If mIsHover OrElse mIsOnDelete Then
            mIsHover = False
            mIsOnDelete = False
            Invalidate()
        End If
    End Sub
End Class

Public Class ContactSelectInfo
    Private Class SendMessageInfo
        Public PhoneNumber As String
        Public Context As String
    End Class

    Public Name As String
    Public PhoneNumber As String
    Public Id As String

End Class
