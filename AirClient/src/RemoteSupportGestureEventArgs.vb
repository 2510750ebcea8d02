''' <summary>
''' Carries one gesture's data to event handlers: start and end points, a numeric gesture type and a
''' duration, all held in public fields that any handler can overwrite.
''' </summary>
Public Class RemoteSupportGestureEventArgs
    Inherits EventArgs

#Region "数据"
    ''' <summary>
    ''' 开始位置
    ''' </summary>
    Public StartLocation As Point

    ''' <summary>
    ''' 结束位置
    ''' </summary>
    Public EndLocation As Point

    ''' <summary>
    ''' 手势类型
    ''' </summary>
    Public GestureType As Integer

    ''' <summary>
    ''' 持续时间
    ''' </summary>
    Public Duration As Long

#End Region

    ''' <summary>
    ''' Copies each argument into its field unchanged, with no range or order check on the points.
    ''' </summary>
    Public Sub New(ByVal ptStartLocation As Point, ByVal ptEndLocation As Point, ByVal intGestureType As Integer, ByVal lngDuration As Long)
        StartLocation = ptStartLocation
        EndLocation = ptEndLocation
        GestureType = intGestureType
        Duration = lngDuration
    End Sub
End Class
