''' <summary>
''' The message centre: the window that owns the notification page (frmNotify) and keeps, for each
''' phone, the panel with its grid of app rows, the "all apps" choice and the unread counts.
''' </summary>
Public Class frmMsgCenter

    Public Shared Instance As frmMsgCenter
    Public Shared ReadOnly TitleFontColorNarmal As Color = Color.FromArgb(102, 102, 102)

    ''' <summary>Raised when the window comes back from the task bar.</summary>
    Public Event OnMiniToNormal As EventHandler

    Private mDictDGVPanel As New Dictionary(Of String, Panel)
    Private mDictAllApps As New Dictionary(Of String, Boolean)
    Private mLastState As FormWindowState
    Private mNotify As frmNotify

    Public Sub New()
        InitializeComponent()
        Instance = Me
    End Sub

    Private Sub frmMsgCenter_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If mLastState = FormWindowState.Minimized AndAlso WindowState <> FormWindowState.Minimized Then
            RaiseEvent OnMiniToNormal(Me, EventArgs.Empty)
        End If
        mLastState = WindowState
    End Sub

    ''' <summary>Shows the centre with the notification page over its content; the page is a window the centre owns, as it needs.</summary>
    Public Sub ShowNotify(app As IApplication)
        Me.Show()
        If mNotify Is Nothing OrElse mNotify.IsDisposed Then
            mNotify = New frmNotify(app) With {.FormBorderStyle = FormBorderStyle.None, .AutoSize = False, .StartPosition = FormStartPosition.Manual, .ShowInTaskbar = False}
            mNotify.Show(Me)
        End If
        PlaceNotify(Me, EventArgs.Empty)
        Me.Activate()
    End Sub

    ''' <summary>Closed, the centre closes its page too (Mono leaves an owned window open), so the page leaves the pushes.</summary>
    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        mNotify?.Close()
        MyBase.BeforeFormClose(pblnCancelClose)
    End Sub

    Private Sub PlaceNotify(sender As Object, e As EventArgs) Handles Me.Move, pnlContent.Resize
        If mNotify IsNot Nothing AndAlso Not mNotify.IsDisposed Then mNotify.Bounds = Me.pnlContent.RectangleToScreen(Me.pnlContent.ClientRectangle)
    End Sub

    Public Sub ShowPushTitle()
        Me.pnlPushTitle.Visible = True
    End Sub

    Public Sub HidePushTitle()
        Me.pnlPushTitle.Visible = False
    End Sub

    ''' <summary>The panel of one phone, made on first use, with its grid (app rows, not editable) as the first control; the app's page is beside it.</summary>
    Public Function GetDGVPanel(key As String) As Panel
        Dim pnl As Panel = Nothing
        If Not mDictDGVPanel.TryGetValue(key, pnl) Then
            pnl = New Panel With {.Name = "pnl" & key, .Dock = DockStyle.Left, .Width = 260}
            pnl.Controls.Add(New tbDataGridViewEx With {.Name = "dgv" & key, .Dock = DockStyle.Fill, .ReadOnly = True})
            mDictDGVPanel(key) = pnl
        End If
        Return pnl
    End Function

    Public Function GetSelectAllAppsChecked(dev As AirDevice) As Boolean
        Dim blnAll As Boolean = True
        mDictAllApps.TryGetValue(dev.MModelKey, blnAll)
        Return blnAll
    End Function

    Public Sub RefreshModeName(dev As AirDevice, blnAllChecked As Boolean)
        mDictAllApps(dev.MModelKey) = blnAllChecked
        Me.lblModeName.Text = dev.Name
    End Sub

    ''' <summary>A phone's unread count is the sum of its app rows' badges.</summary>
    Public Sub UpdateDeviceUnGroupUnreadCount(dev As AirDevice)
        Dim dgv = CType(GetDGVPanel(dev.MModelKey).Controls(0), tbDataGridViewEx)
        dev.UnreadMsgCount = dgv.Rows.OfType(Of AirDataGridViewRow).Sum(Function(row) row.tbBadgeNumber)
    End Sub

    Public Sub UpdateContactUnreadCount(dev As AirDevice)
        Me.lblUnread.Text = CStr(dev.UnreadMsgCount)
    End Sub

    Public Sub RefreshAllAppRow(dev As AirDevice)
        GetDGVPanel(dev.MModelKey).Controls(0).Invalidate()
    End Sub

    Public Sub InitUnreadCount()
        Me.lblUnread.Text = CStr(mDictDGVPanel.Values.Sum(Function(pnl) CType(pnl.Controls(0), tbDataGridViewEx).Rows.OfType(Of AirDataGridViewRow).Sum(Function(row) row.tbBadgeNumber)))
    End Sub
End Class
