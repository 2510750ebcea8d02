''' <summary>
''' The main window's view area (IApplication.MainViewArea): the panel right of the device list's
''' splitter. Pages laid over it follow it; while the window or the splitter is dragged it is
''' IsResizing (Instance.OnIsResizingChanged tells them when that changes), and it sets its own
''' width by moving the splitter.
''' </summary>
Public Class AirViewArea
    Inherits quameVik.Components.tbPanel

    Private mIsResizing As Boolean
    Private mListWidth As Integer

    Public Property IsResizing As Boolean
        Get
            Return mIsResizing
        End Get
        Set(value As Boolean)
            If value = mIsResizing Then Return
            mIsResizing = value
            Instance.RaiseIsResizingChanged(Me)
        End Set
    End Property

    Private ReadOnly Property Spliter As Splitter
        Get
            Return If(Parent Is Nothing, Nothing, Parent.Controls.OfType(Of Splitter)().FirstOrDefault())
        End Get
    End Property

    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        MyBase.OnHandleCreated(e)
        Dim frm As Form = FindForm()
        If frm IsNot Nothing Then
            AddHandler frm.ResizeBegin, Sub() IsResizing = True
            AddHandler frm.ResizeEnd, AddressOf onSpliterMoved
        End If
        If Spliter IsNot Nothing Then
            AddHandler Spliter.SplitterMoving, Sub() IsResizing = True
            AddHandler Spliter.SplitterMoved, AddressOf onSpliterMoved
        End If
    End Sub

    ''' <summary>The drag is over: the pages over the area are placed again.</summary>
    Public Sub onSpliterMoved(sender As Object, e As EventArgs)
        mIsResizing = False
        Instance.RaiseIsResizingChanged(Me)
    End Sub

    ''' <summary>Moves the splitter so that the area is the given width (the list keeps its least width).</summary>
    Public Sub ForceSetWidthLayout(width As Integer)
        If Spliter Is Nothing Then Return
        Spliter.SplitPosition = Math.Max(Spliter.MinSize, Spliter.SplitPosition + Me.Width - width)
    End Sub

    ''' <summary>Folds the device list to its least width, or opens it again to the width it had.</summary>
    Public Sub SwitchSpliterMoved()
        If Spliter Is Nothing Then Return
        If Spliter.SplitPosition > Spliter.MinSize Then
            mListWidth = Spliter.SplitPosition
            Spliter.SplitPosition = Spliter.MinSize
        ElseIf mListWidth > 0 Then
            Spliter.SplitPosition = mListWidth
        End If
    End Sub

    ''' <summary>Draws the splitter line again over what was laid beside it.</summary>
    Public Sub RefreshSpliteLineAlwaysFrontStatus()
        If Spliter IsNot Nothing Then Spliter.Refresh()
    End Sub
End Class
