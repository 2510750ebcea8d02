' Animates clouds drifting leftward across the panel. A timer invalidates the control on each
' tick, and each background paint moves the cloud offset 10 pixels left. Once the front cloud has
' passed the left edge, the offset wraps back to the right edge. StartMoveCloud resets the offset
' and starts the timer, and StopMoveCloud pauses it.
Imports quameVik.Components

Public Class tbMoveCloudPanel
    Inherits tbPanel

    ' 底部背景图片
    Private mBotton As Image
    ' 云朵正面
    Private mCloudFront As Image
    ' 云朵背面
    Private mCloudBehind As Image
    ' 云朵阴影
    Private mShadow As Image

    ''' <summary>
    ''' Horizontal offset of the moving clouds; it shrinks on each background paint, so the drift
    ''' speed follows how often painting happens.
    ''' </summary>
    Private inCount As Integer

    Private trmMoveCloud As Timer

    Public Sub New()
        '设置样式和行为，否则会闪烁
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub

    Private ReadOnly Property BottonImage As Image
        Get
            Return Portal.Portal.GetInstance().GetSharedImage("AirDroid.PictureBox.BottonImage")
        End Get
    End Property


    Private ReadOnly Property CloudFrontImage As Image
        Get
            Return My.Resources.movecloudfront
        End Get
    End Property

    Private ReadOnly Property CloudBehindImage As Image
        Get
            Return My.Resources.movecloudbehind
        End Get
    End Property

    Private ReadOnly Property ShadowImage As Image
        Get
            Return Portal.Portal.GetInstance().GetSharedImage("AirDroid.PictureBox.ShadowImage")
        End Get
    End Property

    Public Sub StartMoveCloud()
        inCount = 0

        If trmMoveCloud Is Nothing Then
            trmMoveCloud = New Timer()
            ' The handler is attached only when the timer is first created, so repeated starts
            ' don't add duplicate ticks.
            AddHandler trmMoveCloud.Tick, AddressOf tmrMoveCloud_Tick
        End If
        trmMoveCloud.Start()
    End Sub

    Public Sub StopMoveCloud()
        If trmMoveCloud IsNot Nothing Then
            trmMoveCloud.Stop()
        End If
    End Sub

    Private Sub tmrMoveCloud_Tick(sender As Object, e As EventArgs)
        '通过刷新控件实现动态效果
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        inCount -= 10
        ' Wraps once the front cloud is fully off the left edge: with Width 300 and a cloud 80
        ' wide, inCount below -130 resets to 250, which puts the cloud at x 300.
        If 50 + inCount + CloudFrontImage.Width < 0 Then inCount = Me.Width - 50
        Me.tbImageLeft = 50 + inCount

        Dim pt As New Point(tbImageLeft, tbImageTop)


        Dim g As Graphics = e.Graphics

        Try
            g.DrawImage(ShadowImage, tbImageLeft - 3 - 10, tbImageTop + BottonImage.Height - 19)
            ' This behind cloud stays at x -35 on every frame; only the pair drawn at pt moves.
            g.DrawImage(CloudBehindImage, 25 - 60, tbImageTop + BottonImage.Height - 28)
            g.DrawImage(CloudBehindImage, pt)
            g.DrawImage(CloudFrontImage, pt)
        Catch ex As Exception

        End Try
    End Sub

End Class
