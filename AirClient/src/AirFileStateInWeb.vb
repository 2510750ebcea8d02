''' <summary>
''' Holds the state names shown for file transfers in the web view. Every member is Shared and
''' ReadOnly, so one value serves the whole process and only this class can assign it. Two names
''' cover voice message playback.
''' </summary>
Public Class AirFileStateInWeb

    ''' <summary>
    ''' 文件传输失败,可能是由于设备的存储空间不够
    ''' </summary>
    Public Shared ReadOnly Property FILE_STATE_FAIL As String
    ''' <summary>
    ''' 成功
    ''' </summary>
    Public Shared ReadOnly Property FILE_STATE_SUCCESS As String

    ''' <summary>
    ''' 传输中
    ''' </summary>
    Public Shared ReadOnly Property FILE_STATE_TRANSFERING As String

    ''' <summary>
    ''' 用户手动取消
    ''' </summary>
    Public Shared ReadOnly Property FILE_STATE_CANCEL As String
    ''' <summary>
    ''' 等待用户确认下载
    ''' </summary>
    Public Shared ReadOnly Property FILE_STATE_WAIT_USER_DOWNLOAD As String

    ''' <summary>
    ''' 等待中
    ''' </summary>
    Public Shared ReadOnly Property FILE_STATE_WAITING As String

    ''' <summary>
    ''' 用户拒绝
    ''' </summary>
    Public Shared ReadOnly Property FILE_STATE_DENY As String

    ''' <summary>
    ''' 存储空间不足
    ''' </summary>
    Public Shared ReadOnly Property FILE_STATE_NOT_ENOUGH_SPACE As String

    ''' <summary>
    ''' 发送方取消
    ''' </summary>
    Public Shared ReadOnly Property FILE_STATE_CANCEL_BY_SENDER As String

    ''' <summary>
    ''' 语音播放中
    ''' </summary>
    Public Shared ReadOnly Property FILE_STATE_AUDIO_PLAYING As String
    ''' <summary>
    ''' 语音未读
    ''' </summary>
    Public Shared ReadOnly Property FILE_STATE_AUDIO_UNREAD As String
End Class
