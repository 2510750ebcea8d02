' Defines a device renderer for a list view that draws nothing itself. RenderItem reports every
' item as handled, and the background step is left empty.
Imports System.Drawing.Drawing2D
Imports quameVik.Components
Imports BrightIdeasSoftware
Imports System.Drawing.Imaging


Public Class NearbyDeviceRender
    Inherits DeviceRendererBase

    Dim mPhoneImg, mPCImage As Image

    Sub New()

    End Sub
    ''' <summary>
    ''' Returns True for every row without painting anything, whatever the item, bounds or row
    ''' object.
    ''' </summary>
    Public Overrides Function RenderItem(e As DrawListViewItemEventArgs, g As Graphics, itemBounds As Rectangle, rowObject As Object) As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Empty override, so the base background drawing never runs and no background is painted.
    ''' </summary>
    Protected Overrides Sub DrawBackground(g As Graphics, r As Rectangle)
    End Sub

    Dim m_BadgeDotImage As Image
    Dim m_BadgeNumber As Integer

    Dim m_BadgeNumberOffset As Point
    Dim m_BadgeImage As Image
    Dim m_BadgeFont As Font
    Dim m_DefaultImageInGray As Image
End Class
