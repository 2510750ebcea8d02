' Draws a strip of closable tabs along the bottom edge of the control and keeps at most one tab
' per AirTabControlButtonType. Each AirTabControlButton keeps its own geometry and state and
' reports back through three events: Refresh asks for a partial repaint, SelectedChanged makes
' this control clear the other tabs and record the chosen one, and Close leads to Closeing and
' then removal. Mouse input is passed to the tabs in list order, and the first tab that handles a
' press or release ends the loop. Any change to a label or to the list re-runs the left-to-right
' layout.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.Components.UtilRender
Imports quameVik.Components.PoppingCardControl

Public Class AirTabControl
    Inherits Control

#Region "Field"

    Private mPaddingLeft As Integer
    Private mButtonList As List(Of AirTabControlButton)
    Private mBottonLineColor As Color
    Private mButtonCoincideWidth As Integer
    Private mSelectedButtonType As AirTabControlButtonType
    Private mSelectedButton As AirTabControlButton
#End Region

    Public Property SelectedButtonType As AirTabControlButtonType
        Get
            Return mSelectedButtonType
        End Get
        Set(value As AirTabControlButtonType)
            SelectButtonType(value)
        End Set
    End Property

    Public Event SelectedChanged As EventHandler
    Public Event Remove As EventHandler(Of AirEventArgs(Of AirTabControlButtonType))
    Public Event Closeing As EventHandler(Of AirEventArgs(Of AirTabControlButtonType, Boolean))



#Region "Method"

    Public Sub New()
        ' Opaque stops the background from being erased, so OnPaint must clear the whole surface
        ' itself, and DoubleBuffer keeps that clear-then-draw sequence from flickering.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.Opaque, True)
        mButtonList = New List(Of AirTabControlButton)
        mPaddingLeft = 8
        mBottonLineColor = Color.FromArgb(220, 220, 220)
    End Sub

    ''' <summary>Every tab's label is read again for its type, then the tabs are laid out anew.</summary>
    Public Sub ResetButtons()
        For Each btn As AirTabControlButton In mButtonList
            btn.SetButtonType(btn.Type)
        Next
        RefreshButtonLocation()
    End Sub


    Private Sub RefreshButtonLocation()
        ' Tabs are bottom-aligned and placed from x = 8. mButtonCoincideWidth is never assigned
        ' here, so it stays 0: widths 100 and 80 give x = 8 and x = 108. A 30 px tab in a 40 px
        ' control gets y = 10.
        Dim x As Integer = mPaddingLeft
        For Each btn As AirTabControlButton In mButtonList
            btn.Location = New Point(x, Me.Height - btn.Size.Height)
            x += btn.Size.Width - mButtonCoincideWidth
        Next
        Me.Invalidate()
    End Sub

    Public Sub SelectButtonType(btButtonType As AirTabControlButtonType)
        Dim btn = mButtonList.Find(Function(b) b.Type = btButtonType)
        ' Setting Selected fires the tab's SelectedChanged, which reaches RefreshSelected. An
        ' unknown type, or a tab that is already chosen, changes nothing and raises no event.
        If btn IsNot Nothing Then btn.Selected = True
    End Sub


    Public Sub RefreshButtonText(btButtonType As AirTabControlButtonType, strText As String)
        Dim btn = mButtonList.Find(Function(b) b.Type = btButtonType)
        If btn Is Nothing Then Return
        btn.Text = strText
        ' The Text setter changes the tab's width, so every later tab has to be moved.
        RefreshButtonLocation()
    End Sub

    ''' <summary>Adds a tab of the type at the end of the strip, or gives back the one there is.</summary>
    Public Function AddButton(btButtonType As AirTabControlButtonType) As AirTabControlButton
        Dim btn = mButtonList.Find(Function(b) b.Type = btButtonType)
        If btn IsNot Nothing Then Return btn
        btn = New AirTabControlButton()
        btn.SetButtonType(btButtonType)
        AddHandler btn.Close, AddressOf btn_Close
        AddHandler btn.Refresh, AddressOf btn_Refresh
        AddHandler btn.SelectedChanged, AddressOf btn_SelectedChanged
        ' A new tab is not chosen automatically, so SelectedButtonType keeps its old value until
        ' something selects it.
        mButtonList.Add(btn)
        RefreshButtonLocation()
        Return btn
    End Function


    ''' <summary>Takes the tab away and raises Remove; when it was the chosen one the first tab left is chosen.</summary>
    Public Sub RemoveButton(btButtonType As AirTabControlButtonType)
        Dim btn = mButtonList.Find(Function(b) b.Type = btButtonType)
        If btn Is Nothing Then Return
        ' The handlers are detached first so the removed tab can no longer raise events into this
        ' control.
        RemoveHandler btn.Close, AddressOf btn_Close
        RemoveHandler btn.Refresh, AddressOf btn_Refresh
        RemoveHandler btn.SelectedChanged, AddressOf btn_SelectedChanged
        mButtonList.Remove(btn)
        RefreshButtonLocation()
        RaiseEvent Remove(Me, New AirEventArgs(Of AirTabControlButtonType)(btButtonType))
        If btn Is mSelectedButton Then
            mSelectedButton = Nothing
            mSelectedButtonType = AirTabControlButtonType.None
            ' Choosing the first remaining tab raises SelectedChanged through the tab's event.
            ' When no tabs remain, the type stays None and SelectedChanged is not raised.
            If mButtonList.Count > 0 Then mButtonList(0).Selected = True
        End If
    End Sub

    Public Function HaveButton(btButtonType As AirTabControlButtonType) As Boolean
        Return mButtonList.Exists(Function(b) b.Type = btButtonType)
    End Function

    Public Sub SetButtonText(buttonType As AirTargetType, strText As String)
        ' The two enums are matched only by their underlying numeric values.
        RefreshButtonText(CType(buttonType, AirTabControlButtonType), strText)
    End Sub

    Private Sub RefreshSelected(btnSelect As AirTabControlButton)
        For Each btn As AirTabControlButton In mButtonList
            ' Clearing the other tabs only raises their Refresh events. Their setter raises
            ' SelectedChanged only when a tab becomes chosen, so this loop does not call back into
            ' itself.
            If btn IsNot btnSelect Then btn.Selected = False
        Next
        mSelectedButton = btnSelect
        mSelectedButtonType = btnSelect.Type
        RaiseEvent SelectedChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>The close box was clicked: Closeing carries the tab's type and whether it was the chosen one.</summary>
    Private Sub btn_Close(sender As Object, e As EventArgs)
        Dim btn = CType(sender, AirTabControlButton)
        ' Closeing is raised while the tab is still in the list. RemoveButton runs afterwards no
        ' matter what the handlers do.
        RaiseEvent Closeing(Me, New AirEventArgs(Of AirTabControlButtonType, Boolean)(btn.Type, btn.Selected))
        RemoveButton(btn.Type)
    End Sub

    Private Sub btn_Refresh(sender As Object, e As AirEventArgs(Of Rectangle))
        Me.Invalidate(e.Parameter1)
    End Sub

    Private Sub btn_SelectedChanged(sender As Object, e As EventArgs)
        RefreshSelected(CType(sender, AirTabControlButton))
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        e.Graphics.Clear(Me.BackColor)
        Using pen As New Pen(mBottonLineColor)
            ' Draws a one-pixel baseline on the bottom row across the full width.
            e.Graphics.DrawLine(pen, 0, Me.Height - 1, Me.Width, Me.Height - 1)
        End Using
        ' The chosen tab is drawn last so that it lies over the edges of its neighbours.
        For Each btn As AirTabControlButton In mButtonList
            If btn IsNot mSelectedButton Then btn.Paint(e.Graphics)
        Next
        If mSelectedButton IsNot Nothing Then mSelectedButton.Paint(e.Graphics)
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        For Each btn As AirTabControlButton In mButtonList
            ' Every tab is updated without stopping early, so a tab the pointer has just left can
            ' reset its close-box hover.
            btn.MouseMove(e.Location)
        Next
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' The loop works on a snapshot because a tab's events can lead to RemoveButton changing
        ' mButtonList during the loop. Where tabs overlap, the earlier tab in the list wins.
        For Each btn As AirTabControlButton In mButtonList.ToArray()
            If btn.MouseDown(e.Location) Then Exit For
        Next
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        For Each btn As AirTabControlButton In mButtonList.ToArray()
            ' Close is raised from here, and the tab is removed during the loop, so the snapshot
            ' is required.
            If btn.MouseUp(e.Location) Then Exit For
        Next
    End Sub

#End Region

End Class
