Imports quameVik.Components
Imports BrightIdeasSoftware

''' <summary>
''' Draws one device of a device list: the item's background image under the item. Subclasses
''' draw the rest in RenderItem, which returns True when the item is fully drawn.
''' </summary>
Public Class DeviceRendererBase

    Protected mSearch As tbSearch
    Protected mItemBackground As Image
    Protected mSearchBackground As Image

    Public Sub New()
    End Sub

    Public Sub New(search As tbSearch, itemBackground As Image, searchBackground As Image)
        mSearch = search
        mItemBackground = itemBackground
        mSearchBackground = searchBackground
    End Sub

    Public Overridable Function RenderItem(e As DrawListViewItemEventArgs, g As Graphics, itemBounds As Rectangle, rowObject As Object) As Boolean
        DrawBackground(g, itemBounds)
        Return True
    End Function

    Protected Overridable Sub DrawBackground(g As Graphics, r As Rectangle)
        If mItemBackground IsNot Nothing Then g.DrawImage(mItemBackground, r)
    End Sub
End Class
