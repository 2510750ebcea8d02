' Displays one of several bitmap backgrounds in a window that is layered and lets mouse clicks
' pass through it. The constructor creates a long-lived Graphics, loads the images, draws the
' plain background and then applies the click-through styles. The public methods change the
' picture only by calling DrawForm, which stores the image in mFormImg so that the Paint handler
' can draw it again. A mouse callback hides or shows the window depending on where the pointer is.
Imports System.Drawing.Drawing2D
Imports quameVik.Android
Imports quameVik.Components
Public Class frmAirMirrorGuide
    ' ----------------- PInvoke 开始 ---------------- '

    Private Declare Function SetWindowLong Lib "user32" (ByVal hwnd As IntPtr, ByVal nIndex As Integer, ByVal dwNewLong As UInt32) As UInt32
    Private Declare Function GetWindowLong Lib "user32" (ByVal hwnd As IntPtr, ByVal nIndex As Integer) As UInt32

    Private Declare Function SetLayeredWindowAttributes Lib "user32" (ByVal hwnd As IntPtr, ByVal crKey As Integer, ByVal bAlpha As Integer, ByVal dwFlags As Integer) As Integer
    ' ----------------- PInvoke 结束 ----------------- '

    Private mFormImg As Image
    Private mBgImg As Image
    Private mInversedBgImg As Image
    Private mPointRightBgImg As Image
    Private mInversedPointRightBgImg As Image

    Private mFromGraphics As Graphics


    '按钮界面资源
    Private mmsCloseStates As MouseStates
    Private mCloseRegion As Rectangle

    Private mMouseHook As AirMouseHook

    Private rect As System.Drawing.Rectangle


    Private mHasInverse As Boolean
    Private mPointAtRight As Boolean
    ''' <summary>
    ''' Index -20 is the extended window style. ORing in &amp;H80000 (layered) and &amp;H20
    ''' (transparent) keeps the existing bits and makes mouse input fall through to the windows
    ''' underneath.
    ''' </summary>
    Public Sub SetPenetrate()

        Dim intPreviousStyle As UInt32
        intPreviousStyle = GetWindowLong(Me.Handle, -20)
        SetWindowLong(Me.Handle, -20, intPreviousStyle Or &H80000 Or &H20)

        Dim intColorKey As Integer = &H40
        Dim bFormAlpha As Integer = &HFF
        ' Flag &H1 applies the colour key only, so pixels of the key colour become fully
        ' transparent and bAlpha has no effect.
        SetLayeredWindowAttributes(Me.Handle, &H40, bFormAlpha, &H1)

    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        AddHandler Me.Paint, AddressOf frmAirMirrorGuide_Paint

        AddHandler Me.MouseEnter, AddressOf frmAirMirrorGuide_MouseEnter
        AddHandler Me.MouseLeave, AddressOf frmAirMirrorGuide_MouseLeave
        AddHandler Me.MouseMove, AddressOf frmAirMirrorGuide_MouseMove

        AddHandler Me.MouseDown, AddressOf frmAirMirrorGuide_MouseDown

        AddHandler Me.Load, AddressOf frmAirMirrorGuide_Load
        AddHandler Me.LocationChanged, AddressOf frmAirMirrorGuide_LocationChanged
        AddHandler Me.FormClosing, AddressOf frmAirMirrorGuide_FormClosing
        AddHandler Me.Click, AddressOf frmAirMirrorGuide_Click
        AddHandler Me.Deactivate, AddressOf Me.frmAirMirrorGuide_Deactivate
        AddHandler Me.Disposed, AddressOf Me.frmAirMirrorGuide_Disposed
        ' DrawWindow must run before DrawForm, because DrawForm draws through mFromGraphics and
        ' would throw a NullReferenceException if that is still Nothing.
        Me.DrawWindow()
        Me.mBgImg = My.Resources.airmirror_bg
        Me.mInversedBgImg = My.Resources.airmirror_inversed_bg
        Me.mPointRightBgImg = My.Resources.conn_guide_point_right
        Me.mInversedPointRightBgImg = My.Resources.conn_guide_inverse_point_right
        Me.DrawForm(Me.mBgImg)

        SetPenetrate()

        ' The close-button hit area is a 14×14 square in client pixels, starting at (251, 17).
        Me.mCloseRegion = New Rectangle(251, 17, 14, 14)

        Me.Text = "frmFloatingTransferGuide"

        Me.DoubleBuffered = True

    End Sub

    Private Sub DrawWindow()

        ' This Graphics lasts as long as the form and is released in the Disposed handler.
        ' Anything drawn with it is lost on the next repaint, which is why the Paint handler
        ' redraws mFormImg.
        Me.mFromGraphics = Me.CreateGraphics()

    End Sub

    Private Sub frmAirMirrorGuide_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.mFromGraphics IsNot Nothing Then
            Me.mFromGraphics.Dispose()
            Me.mFromGraphics = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Draws the image at once and also records it. Invalidate then queues a Paint so the same
    ''' image is restored whenever the window is redrawn.
    ''' </summary>
    Private Sub DrawForm(ByVal imImage As Image)
        Me.mFromGraphics.DrawImage(imImage, 0, 0)
        Me.mFormImg = imImage
        Me.Invalidate()
    End Sub

    Private Sub frmAirMirrorGuide_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        If Me.mFormImg IsNot Nothing Then
            e.Graphics.DrawImage(Me.mFormImg, 0, 0)
        End If
    End Sub

    Private Sub frmAirMirrorGuide_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.MouseEnterHandler()
    End Sub

    Private Sub frmAirMirrorGuide_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.MouseLeaveHandler()
    End Sub

    Private Sub MouseEnterHandler()

    End Sub

    Private Sub MouseLeaveHandler()

    End Sub

    Private Sub RefreshButtonState(ByVal pnLocation As Point, ByVal msMouseStates As MouseStates)

    End Sub

    Private Sub frmAirMirrorGuide_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub frmAirMirrorGuide_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub frmAirMirrorGuide_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Icon = My.Resources.favicon
    End Sub

    Public Sub BringArrow()
    End Sub
    Private Sub frmAirMirrorGuide_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Public Sub MoveGuide()
        Me.DrawForm(Me.mBgImg)
    End Sub
    ''' <summary>
    ''' Raises Opacity rather than lowering it. It steps i from 5 to 240 in 48 steps, from about
    ''' 0.02 up to about 0.94. Each step calls Sleep(1), so the calling thread is blocked until the
    ''' loop ends.
    ''' </summary>
    Public Sub HideArrow()

        For i As Double = 5 To 240 Step 5
            Me.Opacity = i / 255.0
            System.Threading.Thread.Sleep(1)
        Next
    End Sub

    Private Sub InitFormLocation()

    End Sub


    Private Sub frmAirMirrorGuide_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)


    End Sub

    Private Sub frmAirMirrorGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Public Sub ShowPointOnRight()
        Me.DrawForm(Me.mPointRightBgImg)
    End Sub
    Public Sub ShowPointOnLeft()
        ' The left-pointing view uses the inversed version of the right-pointing image.
        Me.DrawForm(Me.mInversedPointRightBgImg)
    End Sub
    Private Sub frmAirMirrorGuide_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Builds the window's bounds in screen coordinates from Location and Size and tests the
    ''' pointer against them. A pointer outside the bounds hides the window. A pointer inside shows
    ''' it only if AirMirrorMgr.IsTargetInFocus is true; otherwise visibility stays as it was.
    ''' </summary>
    Private Sub OnGlobalMouseEvent(ByVal sender As Object, ByVal e As MouseEventWithAction)

        rect = New System.Drawing.Rectangle(Me.Location, Me.Size)

        If Not rect.Contains(e.MouseEvent.Location) Then

            If Me.Visible Then Me.Visible = False

        ElseIf rect.Contains(e.MouseEvent.Location) And AirMirrorMgr.IsTargetInFocus() Then

            ' Checking Visible first avoids setting the property again on every mouse event.
            If Not Me.Visible Then Me.Visible = True

        End If

    End Sub

    Private Sub frmFloatingButton_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)

    End Sub
End Class
