' A context menu strip for choosing a device that stores a ModuleType given to its constructor
' along with row layout values, by default 208 by 50 pixels with an 11-point font. RefresDevice
' takes a new row width and, only for a non-null, logged-in device, relays out and repaints the
' strip through RefreshDevice. The paint, grip and mouse-down overrides defer to the base class.
Imports System.Drawing.Text
Imports quameVik.Components
Imports Helper
Imports quameVik.Android
Imports AirDroid
Imports AirDroid.CefNet
Imports quameVik.Core

Public Class tbDeviceSelectContextMenuStrip
    Inherits ContextMenuStrip
    Private mRowWidth As Integer
    Private mRowHeight As Integer
    Private mRowBackgroundImage As Image
    Private mRowSelectBackgroundImage As Image
    Private mBackgroundImage As Image
    Private mDeviceIcon As Image
    Private mSelectDeviceIcon As Image
    Private mDeviceIconLeft As Integer
    Private mDeviceNameLeft As Integer
    Private mDeviceNameFont As Font
    Private mDeviceNameColor As Color
    Private mSelectDeviceNameColor As Color


    Public Sub New(ByVal uctUnreadCountType As ModuleType)
        MyBase.New()

        Me.mRowWidth = 208
        Me.mRowHeight = 50

        ' The device icon sits 74 pixels from the row's left edge and the device name 6 pixels
        ' from it.
        Me.mDeviceIconLeft = 74

        Me.mDeviceNameLeft = 6
        Me.mDeviceNameFont = New System.Drawing.Font("微软雅黑", 11)
        Me.mDeviceNameColor = Color.FromArgb(51, 51, 51)
        Me.mSelectDeviceNameColor = Color.FromArgb(255, 255, 255)
        ' Goes through the ModuleType property, which writes mUnreadCountType unchanged.
        Me.ModuleType = uctUnreadCountType
    End Sub
    Public Event OnDeviceSelectedChange As EventHandler(Of AirEventArgs)
    Private mUnreadCountType As ModuleType
    Private mBadgeImage As Image
    Private mBadgeFont As Font
    Public Property ModuleType As ModuleType
        Get

            Return Me.mUnreadCountType
        End Get
        Set(ByVal value As ModuleType)

            Me.mUnreadCountType = value
        End Set
    End Property

    ''' <summary>
    ''' The width is stored even when the device is Nothing or not logged in, in which case nothing
    ''' is relaid out or repainted until a later call; the airSocket argument is not read here.
    ''' </summary>
    Public Sub RefresDevice(ByVal airSocket As quameVik.Android.AirSocket, ByVal ariDevice As AirDevice, ByVal inWidth As Integer)
        Me.mRowWidth = inWidth
        If ariDevice IsNot Nothing AndAlso ariDevice.IsLogin Then
            Me.RefreshDevice()

        End If
    End Sub
    Private Sub RefreshDevice()
        ' Layout is recomputed before Invalidate marks the strip for repainting, so the next paint
        ' sees the updated layout.
        Me.PerformLayout()
        Me.Invalidate()

    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
    End Sub
    Protected Overrides Sub OnPaintGrip(ByVal e As PaintEventArgs)
        MyBase.OnPaintGrip(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
    End Sub


End Class
