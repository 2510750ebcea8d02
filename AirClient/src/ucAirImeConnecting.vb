''' <summary>
''' Shows a connecting message chosen by the tip type passed to the constructor.
''' </summary>
Public Class ucAirImeConnecting
    Public Sub New()
        Me.New(AirIMETipType.AirIME)
    End Sub

    Public Sub New(type As AirIMETipType)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If (type = AirIMETipType.ConnectingAndInstallingAirIme) Then
            lblConnecting.Text = "正在e克OK键盘上安装AirIME, 请根据系统的安装指引进行操作"
        Else
            lblConnecting.Text = "正在启动AirIME, 请根据系统的安装指引进行操作"
        End If
    End Sub
End Class
