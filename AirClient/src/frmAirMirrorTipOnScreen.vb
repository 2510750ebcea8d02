''' <summary>
''' Puts a WinForms form behind the IAirMirrorTip interface, so callers can place, size, show, raise
''' and close the tip without using the Form type. Each Tip* property reads or writes the matching
''' property of the form itself, so the interface and the form never disagree. The tip's text lives
''' only in mText: SetText writes it and TipText reads it back unchanged. The constructor runs
''' InitializeComponent first, then sets the paint styles, then calls DrawWindow.
''' </summary>
Public Class frmAirMirrorTipOnScreen : Implements IAirMirrorTip
#Region " 设置窗口定位的API声明"
    ''' <summary>
    ''' Win32 user32 entry points for reading and writing a window's style bits and for
    ''' layered-window alpha or colour-key transparency; the style value and the return type are
    ''' unsigned so they can hold the full 32-bit style mask.
    ''' </summary>
    Private Declare Function SetWindowLong Lib "user32" Alias "SetWindowLong" (ByVal hwnd As IntPtr, ByVal nIndex As Int32, ByVal dwNewLong As UInt32) As UInt32
    Private Declare Function GetWindowLong Lib "user32" Alias "GetWindowLong" (ByVal hwnd As IntPtr, ByVal nIndex As Integer) As UInt32
    Private Declare Function SetLayeredWindowAttributes Lib "user32" Alias "SetLayeredWindowAttributes" (ByVal hwnd As IntPtr, ByVal crKey As Integer, ByVal bAlpha As Integer, ByVal dwFlags As Integer) As Integer
#End Region

#Region " Windows 窗体设计器生成的代码 "
    Public Sub SetPenetrate()
    End Sub

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化。

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' This flag is set together with AllPaintingInWmPaint and UserPaint, so the form paints
        ' itself into an off-screen buffer and shows the result in one step, which avoids flicker.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        ' SupportsTransparentBackColor lets BackColor take an alpha below 255, and ResizeRedraw
        ' invalidates the whole form on every resize, so any change through TipSize, TipWidth or
        ' TipHeight brings a full repaint.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        ' DrawWindow runs last, so it sees the controls created by the designer and the final
        ' paint styles.
        DrawWindow()
    End Sub
    Private mFormImg As Image
    Private mBgImg As Image
    Private mInversedBgImg As Image
    Private mPointRightBgImg As Image
    Private mInversedPointRightBgImg As Image

    Private mFromGraphics As Graphics

    Private mMouseHook As quameVik.Android.AirMouseHook

    Private Sub DrawWindow()
    End Sub
    Private rect As Rectangle
    Private Sub DrawForm(ByVal imImage As Image)
    End Sub

    Private Sub frmAirMirrorTipOnScreen_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Private Sub frmAirMirrorTipOnScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
#End Region
    ''' <summary>
    ''' Stays Nothing until SetText is first called; TipText returns it exactly as stored, including
    ''' Nothing or an empty string.
    ''' </summary>
    Private mText As String

    ''' <summary>
    ''' None of these properties keeps its own copy, so a value set through the interface is the
    ''' value the form reports, and the reverse.
    ''' </summary>
    Public Property TipLocation As Point Implements IAirMirrorTip.TipLocation
        Get
            Return Me.Location
        End Get
        Set(value As Point)
            Me.Location = value
        End Set
    End Property

    Public Property TipDock As DockStyle Implements IAirMirrorTip.TipDock
        Get
            Return Me.Dock
        End Get
        Set(value As DockStyle)
            Me.Dock = value
        End Set
    End Property

    Public Sub SetText(strText As String) Implements IAirMirrorTip.SetText
        mText = strText
    End Sub

    ''' <summary>
    ''' Closing a form that was shown with Show disposes it, so after CloseTip this becomes True and
    ''' callers can test it before using the tip again.
    ''' </summary>
    Public ReadOnly Property IsTipDisposed As Boolean Implements IAirMirrorTip.IsTipDisposed
        Get
            Return Me.IsDisposed
        End Get
    End Property

    Public ReadOnly Property TipText As String Implements IAirMirrorTip.TipText
        Get
            Return mText
        End Get
    End Property

    Public Sub CloseTip() Implements IAirMirrorTip.CloseTip
        Me.Close()
    End Sub

    Public Sub BringTipToFront() Implements IAirMirrorTip.BringTipToFront
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' TipSize sets both dimensions at once, while TipWidth and TipHeight below change one and keep
    ''' the other; for example, TipWidth = 200 on a 150x40 tip gives 200x40.
    ''' </summary>
    Public Property TipSize As System.Drawing.Size Implements AirClient.IAirMirrorTip.TipSize
        Get
            Return Me.Size
        End Get
        Set(value As System.Drawing.Size)
            Me.Size = value
        End Set
    End Property

    Public Property TipWidth As Integer Implements IAirMirrorTip.TipWidth
        Get
            Return Me.Width
        End Get
        Set(value As Integer)
            Me.Width = value
        End Set
    End Property

    Public Property TipHeight As Integer Implements IAirMirrorTip.TipHeight
        Get
            Return Me.Height
        End Get
        Set(value As Integer)
            Me.Height = value
        End Set
    End Property

    Public Property TipCursor As Cursor Implements IAirMirrorTip.TipCursor
        Get
            Return Me.Cursor
        End Get
        Set(value As Cursor)
            Me.Cursor = value
        End Set
    End Property

    Public Property TipVisible As Boolean Implements IAirMirrorTip.TipVisible
        Get
            Return Me.Visible
        End Get
        Set(value As Boolean)
            Me.Visible = value
        End Set
    End Property

    Public Event OnTipClicked As EventHandler Implements IAirMirrorTip.OnTipClicked

    Public Sub RefreshTip() Implements IAirMirrorTip.RefreshTip
    End Sub

    Private Sub frmAirMirrorTipOnScreen_Click(sender As Object, e As EventArgs)
    End Sub
End Class
