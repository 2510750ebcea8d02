Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.Components.UtilRender
Imports quameVik.Components.PoppingCardControl

''' <summary>
''' Tab strip that paints itself through OnPaint. Its tabs are AirTabControlButton objects, which
''' have no window handle of their own.
''' </summary>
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
            Return Nothing
        End Get
        Set(value As AirTabControlButtonType)
        End Set
    End Property

    Public Event SelectedChanged As EventHandler
    Public Event Remove As EventHandler(Of AirEventArgs(Of AirTabControlButtonType))
    Public Event Closeing As EventHandler(Of AirEventArgs(Of AirTabControlButtonType, Boolean))



#Region "Method"

    Public Sub New()
        ' Opaque skips background erasing, so OnPaint must fill the whole client area or stale
        ' pixels stay visible. DoubleBuffer only takes effect together with UserPaint and
        ' AllPaintingInWmPaint, so dropping either brings the flicker back. ResizeRedraw repaints
        ' the whole control on resize, not just the newly exposed part.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.Opaque, True)

    End Sub

    Public Sub ResetButtons()
    End Sub


    Private Sub RefreshButtonLocation()
    End Sub

    Public Sub SelectButtonType(btButtonType As AirTabControlButtonType)
    End Sub


    Public Sub RefreshButtonText(btButtonType As AirTabControlButtonType, strText As String)
    End Sub

    Public Function AddButton(btButtonType As AirTabControlButtonType) As AirTabControlButton
        Return Nothing
    End Function


    Public Sub RemoveButton(btButtonType As AirTabControlButtonType)
    End Sub

    Public Function HaveButton(btButtonType As AirTabControlButtonType) As Boolean
        Return True
    End Function

    Public Sub SetButtonText(buttonType As AirTargetType, strText As String)
    End Sub

    Private Sub RefreshSelected(btnSelect As AirTabControlButton)
    End Sub

    Private Sub btn_Close(sender As Object, e As EventArgs)
    End Sub

    Private Sub btn_Refresh(sender As Object, e As AirEventArgs(Of Rectangle))
    End Sub

    Private Sub btn_SelectedChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
    End Sub

#End Region

End Class
