' Defines a menu form that does no work of its own for its buttons and menu items: each click
' handler re-raises its click as a public event, and the hosting code that subscribes carries out
' the action. Each relay passes through the sender and EventArgs it received, so a subscriber can
' tell which control was clicked.
Imports quameVik.Android

Public Class frmActionMenu

#Region " User ActionMenu "
    ''' <summary>
    ''' InitializeComponent must run first so the designer-created controls exist before
    ''' InitActionMenu runs.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        InitActionMenu()
    End Sub
    Private Sub InitActionMenu()
    End Sub
    Public Shared Function NewActionMenu(ByVal dev As AirDevice) As frmActionMenu
        Return New frmActionMenu
    End Function
    Public Shared Function GetActionMenu(ByVal dev As AirDevice) As frmActionMenu
        Return Nothing
    End Function

    Public Property HideAction() As ActionMenuType
        Get
            Return Nothing
        End Get
        Set(ByVal value As ActionMenuType)

        End Set
    End Property
    Public Event HideActionChanged As EventHandler
    ''' <summary>
    ''' These events are raised by the private click handlers below, and a subscriber receives the
    ''' original control as sender.
    ''' </summary>
    Public Event ScreenshotClick As EventHandler
    Public Event SaveAsClick As EventHandler
    Public Event OpenFolder As EventHandler
    Public Event SaveToClip As EventHandler
    Public Event TranscribeClice As EventHandler
    Public Event InputClick As EventHandler
    Public Event SwitchDefinition As EventHandler
    Public Event AmendRotate As EventHandler

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only once it is attached to the button's
    ''' Click event; the same holds for every handler here.
    ''' </summary>
    Private Sub btnSreenshot_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ScreenshotClick(sender, e)
    End Sub
    Private Sub btnSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent SaveAsClick(sender, e)
    End Sub

    Private Sub btnVideo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnDrawing_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub btnFile_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub btnTranscribe_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent TranscribeClice(sender, e)
    End Sub
    Private Sub btnInput_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent InputClick(sender, e)
    End Sub
    ''' <summary>
    ''' Raises SwitchDefinition with the clicked menu control as sender.
    ''' </summary>
    Private Sub MenuDefinition_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent SwitchDefinition(sender, e)
    End Sub
    Private Sub btnRotate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent AmendRotate(sender, e)
    End Sub
    ''' <summary>
    ''' The menu-item handlers follow the same relay pattern as the buttons, so open-folder and
    ''' copy-to-clipboard work is left to the subscriber.
    ''' </summary>
    Private Sub smiOpenFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent OpenFolder(sender, e)
    End Sub
    Private Sub smiSaveToClip_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent SaveToClip(sender, e)
    End Sub
    Public Sub ForbidHandle(ByVal blnForbidHandle As Boolean)
    End Sub
    Public Sub UserTranscribe(ByVal blnUserTranscribe As Boolean)
    End Sub
    Public Sub EnabledTranscribe(ByVal blnEnabledTranscribe As Boolean)
    End Sub

    Public Sub Definition(ByVal blnDefinition As Boolean)

    End Sub
    Private Sub btnHandle_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub


#End Region
End Class
