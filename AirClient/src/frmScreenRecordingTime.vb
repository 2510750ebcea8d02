' Provides a borderless tip window for screen-recording time that paints its own frame. On each
' Paint event the handler keeps the event's Graphics in a field and calls DrawWindow. DrawWindow
' passes that Graphics, a footer image chosen by the device's skin, and the form's current size to
' frmMirrorTip.DrawForm. SetPenetrate adds the Win32 transparent extended style so mouse input
' passes through to windows below.
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports quameVik.Components

Imports System.ComponentModel
Imports quameVik.Android

Public Class frmScreenRecordingTime : Inherits TransparencyForm
    Implements IAirMirrorTip

#Region "API"

    ''' <summary>
    ''' SetWindowLong and GetWindowLong are used together by SetPenetrate to read, change and write
    ''' back the window's extended style.
    ''' </summary>
    <DllImport("user32")> Private Shared Function SetWindowLong(ByVal hwnd As IntPtr,
            ByVal nIndex As Integer, ByVal dwNewLong As UInt32) As UInt32
    End Function

    <DllImport("user32")> Private Shared Function GetWindowLong(ByVal hwnd As IntPtr,
            ByVal nIndex As Integer) As UInt32
    End Function

    <DllImport("user32")> Private Shared Function SetLayeredWindowAttributes(ByVal hwnd As IntPtr,
            ByVal crKey As Integer, ByVal bAlpha As Integer, ByVal dwFlags As Integer) As Integer
    End Function

#End Region

#Region "Varibles"

    Private mFormImg As Image
    Private mBgImg As Image
    Private mInversedBgImg As Image
    Private mPointRightBgImg As Image
    Private mInversedPointRightBgImg As Image
    ''' <summary>
    ''' Holds the Graphics of the Paint event in progress, so it is only valid while that handler
    ''' runs.
    ''' </summary>
    Private mFromGraphics As Graphics
    Private mmsCloseStates As MouseStates

    Private mCloseRegion As Rectangle
    Private mMouseHook As AirMouseHook

    Private rect As Rectangle

    Private mText As String

    Private mDevice As AirDevice

#End Region

#Region "Windows API"
    ''' <summary>
    ''' Reads the extended style first and ORs the flag in, so any extended styles the form already
    ''' has are kept. It needs a window handle, so it is meant to be called after the handle exists.
    ''' </summary>
    Public Sub SetPenetrate()
        Dim exstyle As UInt32 = CType(GetWindowLong(Me.Handle, GWL_EXSTYLE), UInt32)
        exstyle = exstyle Or WS_EX_TRANSPARENT
        SetWindowLong(Me.Handle, GWL_EXSTYLE, exstyle)
    End Sub
#End Region

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。


    End Sub

#Region "Basic"
    Private Sub DrawWindow()


        DrawForm(mFormImg)

        ' The footer art is picked from FootImages by mDevice.Options.Skin, so mDevice must be set
        ' before the first paint.
        frmMirrorTip.DrawForm(mFromGraphics, FootImages(mDevice.Options.Skin), frmMirrorTip.RoundCornerSizes.Small, SystemColors.ActiveBorder, Me.Width, Me.Height, 2.0F)

    End Sub

    Private Sub DrawForm(imImage As Image)

    End Sub

    Private Sub frmScreenRecordingTime_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        '绘制窗体
        mFromGraphics = e.Graphics
        DrawWindow()
    End Sub

    Private Sub frmScreenRecordingTime_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Shows the tip as its own taskbar entry once the form loads.
        Me.ShowInTaskbar = True
    End Sub
#End Region

#Region "IAirMirrorTip"
    Public Sub RefreshTip() Implements IAirMirrorTip.RefreshTip

    End Sub

    Public Property TipLocation As Point Implements IAirMirrorTip.TipLocation


    Public Property TipDock As DockStyle Implements IAirMirrorTip.TipDock

    Public Sub SetText(strText As String) Implements IAirMirrorTip.SetText
    End Sub

    Public ReadOnly Property IsTipDisposed As Boolean Implements IAirMirrorTip.IsTipDisposed
        Get

        End Get
    End Property

    Public ReadOnly Property TipText As String Implements IAirMirrorTip.TipText
        Get

        End Get
    End Property

    Public Sub CloseTip() Implements IAirMirrorTip.CloseTip

    End Sub

    Public Sub BringTipToFront() Implements IAirMirrorTip.BringTipToFront

    End Sub

    Public Property TipSize As Size Implements IAirMirrorTip.TipSize

    Public Property TipWidth As Integer Implements IAirMirrorTip.TipWidth


    Public Property TipHeight As Integer Implements IAirMirrorTip.TipHeight


    Public Property TipCursor As Cursor Implements IAirMirrorTip.TipCursor

    Public Property TipVisible As Boolean Implements IAirMirrorTip.TipVisible

    Public Event OnTipClicked As EventHandler Implements IAirMirrorTip.OnTipClicked

#End Region

End Class
