' A user control for choosing a device: on load it shows or hides mcpMoveCloud by
' My.Application.EasyMode and, in easy mode, takes its title colours from EasyDragPanel before
' calling RefreshDevice. Selection changes reaching mdgvDevice_SelectionChanged are re-raised as
' DeviceSelectionChanged with the original sender and arguments, so subscribers do not get this
' control as sender. Icon-download callbacks are marshalled through Invoke onto the control's
' thread, dropping a null device or image, before RefreshDeviceIcon runs. StartMoveCloud and
' StopMoveCloud pass straight through to mcpMoveCloud.
Imports quameVik.Android

Imports Helper


''' <summary>
''' 用户控件，VNC设备选择
''' </summary>
Public Class ucVNCDeviceSelect

    ''' <summary>
    ''' 是否进行行的添加
    ''' </summary>
    Dim mIsAddRow As Boolean

    ''' <summary>
    ''' 设备选择项目改变事件
    ''' </summary>
    Public Event DeviceSelectionChanged As EventHandler

    ''' <summary>
    ''' 刷新设备
    ''' </summary>
    Private Sub RefreshDevice()

    End Sub


#Region "事件"

    ''' <summary>
    ''' 装载时事件
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' The base OnLoad runs first, so the Load event fires before the visibility and colour
        ' changes below.
        MyBase.OnLoad(e)

        '移动云显示
        Me.mcpMoveCloud.Visible = My.Application.EasyMode

        '易用模式时的颜色背景设置
        If My.Application.EasyMode Then

            '设置界面元素的颜色
            picDeviceSelect.BackColor = EasyDragPanel.TitleColor
            lblSelectDevice.ForeColor = EasyDragPanel.TitleForeColor

        End If


        RefreshDevice()

    End Sub

#End Region


#Region "设备选择"
    ''' <summary>
    ''' 初始化DataGridView
    ''' </summary>
    Private Sub InitDataGridView()
    End Sub


    Public Sub mdgvDevice_SelectionChanged(sender As Object, e As EventArgs)
        RaiseEvent DeviceSelectionChanged(sender, e)
    End Sub

#Region "下载图标"


    ''' <summary>
    ''' 设备图标下载回调事件
    ''' </summary>
    Private Sub mSocket_DeviceIconDownloadCallBack(sender As Object, e As AirDeviceIconArgs)
        ' Invoke blocks the callback's thread until the lambda has run on the control's thread,
        ' and throws if the control's handle has not been created yet.
        Me.Invoke(New MethodInvoker(Sub()
                                        '提供镜像数据不为空，存在数据且与图标同大小
                                        If e.Device Is Nothing OrElse e.IconImage Is Nothing _
                                        Then Return

                                        '刷新设备图标
                                        RefreshDeviceIcon(e.Device, e.IconImage)
                                    End Sub))

    End Sub

    ''' <summary>
    ''' 刷新设备图标
    ''' </summary>
    Private Sub RefreshDeviceIcon(ByVal dev As AirDevice, ByVal imScreenshot As Image)

        '提供镜像数据不为空，存在数据且与图标同大小
        If dev Is Nothing OrElse imScreenshot Is Nothing _
        Then Return

    End Sub
#End Region


    ''' <summary>
    ''' Socket回调事件
    ''' </summary>
    Private Sub socket_CallBack(sender As Object, e As AirEventArgs)


    End Sub

    ''' <summary>
    ''' 开始移动云
    ''' </summary>
    Public Sub StartMoveCloud()
        Me.mcpMoveCloud.StartMoveCloud()
    End Sub

    ''' <summary>
    ''' 移动云停止
    ''' </summary>
    Public Sub StopMoveCloud()
        Me.mcpMoveCloud.StopMoveCloud()
    End Sub
#End Region

End Class
