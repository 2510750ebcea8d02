' Hosts a mirrored phone screen as a WinForms user control: a picture box shows each frame passed
' to RefreshImage, with a toolbar of buttons laid out across the control's width. Layout runs one
' way: RefreshSizeLocation asks RefreshScreenImage for the picture size, pushes that size to the
' optional parent form and to the RefreshSize event, then lines up the toolbar, the tips and the
' input box. Button clicks, mouse input and key input are not acted on here but re-raised as
' events for the host, which may also set a StateBase object through State. Screen is read during
' the first layout, which the first frame triggers, so it has to be set before the first frame
' arrives.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports frmAirMirror
Imports quameVik.Android
Imports quameVik.Components
Imports ZBobb
Imports System.Threading
Imports Helper
Imports System.ComponentModel
Imports AirDroid_CefSharp.Format
Imports quameVik.CoreClasses
Imports quameVik

''' <summary>手机投屏控件</summary>
Public Class ucAirMirrorControl
    Inherits UserControl

#Region "常量"

    '''<summary>功能条</summary>
    Public Const TOOL_HEIGHT As Integer = 42

#End Region '常量

#Region "字段"

    '''<summary>连接的手机和屏幕</summary>
    Private mScreen As System.Windows.Forms.Screen

    ''' <summary>窗体大小比例</summary>
    Private mSizeZoomRatio As Double

    ''' <summary>最大高度</summary>
    Private mMaxHeight As Integer

    ''' <summary>最小高度</summary>
    Private mMinHeight As Integer

    ''' <summary>窗体功能条高度</summary>
    Private mFuntcionHeight As Integer

    ''' <summary>是否已经最大化</summary>
    Private mMaximize As Boolean

    ''' <summary>手机屏幕大小</summary>
    Private mScreenImageRectangle As Rectangle

    ''' <summary>是否在投屏中（内嵌模式）</summary>
    Private mIsInline As Boolean

    ''' <summary>是否内嵌任务列表</summary>
    Private mThirdlyIsTaskList As Boolean

    ''' <summary>内嵌时的最大宽度</summary>
    Private mInlineMaxWidth As Integer

    ''' <summary>内嵌时的最大高度</summary>
    Private mInlineMaxHeitht As Integer

    '''<summary>保存的手动缩小比例</summary>
    Private mManualZoomRatio As Double

    '''<summary>是否已经手动缩小后最大化</summary>
    Private mHasManualZoom As Boolean

    '''<summary>手动缩小前的大小</summary>
    Private mSizeBeforeManualZoom As Size

    '''<summary>是否自适应窗体</summary>
    Private mIsFit As Boolean

    '''<summary>录屏时长显示</summary>
    Private mScreenRecordingTime As IAirMirrorTip

    ''' <summary>
    ''' Clickable tip form created in InitActionMenu, with its clicks routed to mTip_OnClick;
    ''' MoveTip runs on every layout and location change to keep it beside the control.
    ''' </summary>
    Private mTip As IAirMirrorTip

    ''' <summary>
    ''' Second tip form, blue with white text and the suspend message, used as the paused notice;
    ''' MovePauseedTip repositions it together with the other tips.
    ''' </summary>
    Private mPauseTip As IAirMirrorTip

    '''<summary>Annotation的推荐大小</summary>
    Private mAnnotationRatios As List(Of tbRadioButton)

    ''' <summary>
    ''' Optional form that hosts the control; when it is present, RefreshSizeLocation sets its
    ''' ClientSize to the picture size so the window follows the image.
    ''' </summary>
    Private WithEvents mSOSParent As Form

    ''' <summary>
    ''' Current input state object, set by the host through State; StateBase subclasses keep a
    ''' back-reference to this control.
    ''' </summary>
    Private mState As StateBase

#End Region '字段

#Region "Win32"

    Private Declare Ansi Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' GDI BitBlt, public so other code can copy a block of pixels from one device context to
    ''' another; dwRop selects the raster operation.
    ''' </summary>
    Public Declare Ansi Function BitBlt Lib "Gdi32.dll" (ByVal hDC As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As IntPtr, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer

#End Region

#Region "属性"

    Public Property IsInline As Boolean
        Get
            Return mIsInline
        End Get
        Set(value As Boolean)
            mIsInline = value
        End Set
    End Property

    Public Property Screen As System.Windows.Forms.Screen
        Get
            Return mScreen
        End Get
        Set(value As System.Windows.Forms.Screen)
            mScreen = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the text box that RefreshInputBoxSizeLocation keeps above the control's top edge, so
    ''' the host can read or feed typed text through it.
    ''' </summary>
    Public ReadOnly Property InputBox As TextBox
        Get
            Return txtInputBox
        End Get
    End Property

    Public WriteOnly Property ThirdlyIsTaskList As Boolean
        Set(value As Boolean)
            mThirdlyIsTaskList = value
        End Set
    End Property

    ''' <summary>
    ''' Height limit passed to ResizeByBorder when Maximize is False; it takes effect on the next
    ''' RefreshSizeLocation, not at once.
    ''' </summary>
    Public WriteOnly Property MaxHeight As Integer
        Set(value As Integer)
            mMaxHeight = value
        End Set
    End Property

    ''' <summary>
    ''' Height passed to ResizeByBorder when Maximize is True; like MaxHeight, it only applies on
    ''' the next layout pass.
    ''' </summary>
    Public WriteOnly Property MinHeight As Integer
        Set(value As Integer)
            mMinHeight = value
        End Set
    End Property

    ''' <summary>
    ''' Selects which height limit RefreshScreenImage uses, and FitForm only lays out when this is
    ''' True.
    ''' </summary>
    Public Property Maximize As Boolean
        Get
            Return mMaximize
        End Get
        Set(value As Boolean)
            mMaximize = value
        End Set
    End Property

    Public WriteOnly Property ScreenImageCursor As Cursor
        Set(value As Cursor)
            pbScreenImage.Cursor = value
        End Set
    End Property

    Public Property InlineMaxWidth As Integer
        Get
            Return mInlineMaxWidth
        End Get
        Set(value As Integer)
            mInlineMaxWidth = value
        End Set
    End Property

    Public Property InlineMaxHeitht As Integer
        Get
            Return mInlineMaxHeitht
        End Get
        Set(value As Integer)
            mInlineMaxHeitht = value
        End Set
    End Property

    ''' <summary>
    ''' The state object is only stored here; the picture box mouse handlers in this class raise
    ''' events rather than calling it, so the host decides when to route input to it.
    ''' </summary>
    Public Property State As StateBase
        Get
            Return mState
        End Get
        Set(value As StateBase)
            mState = value
        End Set
    End Property

#End Region

#Region "事件"
    ''' <summary>
    ''' 调整大小
    ''' </summary>
    Public Event RefreshSize As EventHandler(Of AirEventArgs(Of Size))

    '''<summary>点击截屏</summary>
    Public Event ScreenshotClick As EventHandler

    '''<summary>点击另存为</summary>
    Public Event SaveAsClick As EventHandler

    '''<summary>点击打开文件夹</summary>
    Public Event OpenFolder As EventHandler

    '''<summary>点击保存到剪切版</summary>
    Public Event SaveToClip As EventHandler

    '''<summary>转换</summary>
    Public Event TranscribeClick As EventHandler

    Public Event BackClick As EventHandler

    Public Event HomeClick As EventHandler

    Public Event MenuClick As EventHandler

    '''<summary>点击任务列表</summary>
    Public Event TaskListClick As EventHandler

    '''<summary>点击输入</summary>
    Public Event InputClick As EventHandler

    '''<summary>切换清晰度</summary>
    Public Event SwitchDefinition As EventHandler

    Public Event FullClick As EventHandler

    '''<summary>键盘事件</summary>
    Public Event FormKeyDown As EventHandler(Of KeyEventArgs)
    '''<summary>键盘事件</summary>
    Public Event FormKeyUp As EventHandler(Of KeyEventArgs)
    '''<summary>键盘事件</summary>
    Public Event FormKeyPress As EventHandler(Of KeyPressEventArgs)

    '''<summary>鼠标事件</summary>
    Public Event ScreenImageMouseDown As EventHandler(Of MouseEventArgs)
    '''<summary>鼠标事件</summary>
    Public Event ScreenImageMouseMove As EventHandler(Of MouseEventArgs)
    '''<summary>鼠标事件</summary>
    Public Event ScreenImageMouseUp As EventHandler(Of MouseEventArgs)
    '''<summary>鼠标事件</summary>
    Public Event ScreenImageMouseWheel As EventHandler(Of MouseEventArgs)

    '''<summary>微调方向</summary>
    Public Event AmendRotate As EventHandler

    '''<summary>开始标注</summary>
    Public Event StartAnnotation As EventHandler
    Public Event ShowQuality As EventHandler

    Public Event ListeningClick As EventHandler

    ''' <summary>
    ''' 视视频画面
    ''' </summary>
    Public Event OpenVideo As EventHandler

    ''' <summary>打开大图预览窗体</summary>
    Public Event OpenPrintScreenClick As EventHandler

    ''' <summary>是否完成Annotation</summary>
    Public Event AnnotationFinished As EventHandler(Of AirEventArgs(Of Image))

    '''<summary>是否需要取消标注</summary>
    Public Event AnnotationCanceled As EventHandler

    ''' <summary>窗体宽度改变</summary>
    Public Event WidthChanged As EventHandler(Of AirEventArgs(Of Integer))

    Public Event SendRemoteSupportGesture As EventHandler(Of RemoteSupportGestureEventArgs)

    ''' <summary>
    ''' VB events can only be raised inside their declaring class, so these public wrappers let
    ''' other objects, such as StateBase subclasses, raise the mouse and gesture events as if they
    ''' came from the picture box.
    ''' </summary>
    Public Sub FireMouseDown(sender As Object, e As MouseEventArgs)
        RaiseEvent ScreenImageMouseDown(sender, e)
    End Sub

    Public Sub FireMouseMove(sender As Object, e As MouseEventArgs)
        RaiseEvent ScreenImageMouseMove(sender, e)
    End Sub

    Public Sub FireMouseUp(sender As Object, e As MouseEventArgs)
        RaiseEvent ScreenImageMouseUp(sender, e)
    End Sub

    Public Sub FireSendRemoteSupportGesture(sender As Object, e As RemoteSupportGestureEventArgs)
        RaiseEvent SendRemoteSupportGesture(sender, e)
    End Sub
#End Region '事件

#Region "Constructor"

    ''' <summary>
    ''' Stores dev in DATA.Device rather than in a field of this control; sosParent may be Nothing,
    ''' and then layout changes reach the host only through RefreshSize.
    ''' </summary>
    Public Sub New(dev As AirDevice, Optional sosParent As Form = Nothing)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        '获取目标手机
        DATA.Device = dev
        mSOSParent = sosParent

    End Sub
#End Region 'Constructor

#Region "Init"

    ''' <summary>
    ''' 初始化控件
    ''' </summary>
    Private Sub InitActionMenu()

        ' mTip is the only tip wired to a click handler; the pause tip gets its colors through a
        ' cast to Form because mPauseTip is typed as IAirMirrorTip.
        mTip = New frmAirMirrorTip
        AddHandler mTip.OnTipClicked, AddressOf mTip_OnClick

        mPauseTip = New frmAirMirrorTip
        CType(mPauseTip, Form).BackColor = System.Drawing.Color.FromArgb(76, 157, 246)
        CType(mPauseTip, Form).ForeColor = System.Drawing.Color.White
        mPauseTip.SetText(My.Resources.ml_suspend)

    End Sub

#End Region

#Region "Function"

    '''<summary>调整控件的大小和位置</summary>
    Public Sub RefreshSizeLocation(Optional blnForceResize As Boolean = False)

        ' Order matters: the picture size is settled first, and every later step positions itself
        ' against that size or against the control's current Width.
        Dim newSize = RefreshScreenImage(blnForceResize)

        '投屏窗体
        If Not mSOSParent Is Nothing Then
            mSOSParent.ClientSize = newSize
        End If

        'resize the form
        RaiseEvent RefreshSize(Me, New AirEventArgs(Of Size)(newSize))

        ' Toolbar, tips and input box are placed last, after the host has handled RefreshSize,
        ' because they depend on the control's width and the picture's position.
        RefreshPhoneFunctionButtonSizeLocationBusiness()

        MoveScreenRecordingTime()
        MoveTip()
        MovePauseedTip()
        RefreshInputBoxSizeLocation()

    End Sub

    '''<summary>调整ScreenImage到合理的大小</summary>
    Private Function RefreshScreenImage(Optional blnFixPictureBoxSize As Boolean = False) As Size

        ' Records the last real size; skipping a zero width keeps the previous non-empty size
        ' instead of overwriting it with a box that has not been laid out.
        If pbScreenImage.Width > 0 Then
            mPrevPictureBoxSize = pbScreenImage.Size
        End If

        mSizeZoomRatio = 1

        '计算缩放的ScreenImage
        Dim newImage As Size

        ' Maximized mode uses mMinHeight with the plain ResizeByBorder call; otherwise mMaxHeight
        ' is used with extra flags, the first of them True only when the screen's Bounds width is
        ' under 500, e.g. 480 gives True and 1920 gives False.
        If Maximize Then
            'resize the image
            newImage = mScreen.ResizeByBorder(mMinHeight, mFuntcionHeight)
        Else
            'max size , and same with the phone size
            newImage = mScreen.ResizeByBorder(mMaxHeight, mFuntcionHeight, mScreen.Bounds.Width < 500, True, False)
        End If

        'reset ScreenImage
        mScreenImageRectangle = New Rectangle(0, 0, newImage.Width, newImage.Height)

        ' In fit mode the picture box is locked at the fit size and the method returns early, so
        ' the caller gets the fit size. Margin is left as it was. pbScreenImage.Image must already
        ' be set.
        If mIsFit Then
            Dim fitSize = GetFitSize(pbScreenImage.Image)
            ' The picture box image itself is replaced by a copy scaled to the fit size; frames
            ' set later through RefreshImage are assigned as they come, without this scaling.
            pbScreenImage.Image = pbScreenImage.Image.Resize(fitSize.Item1)
            pbScreenImage.MinimumSize = fitSize.Item1
            pbScreenImage.MaximumSize = fitSize.Item1
            pbScreenImage.Size = fitSize.Item1
            Return fitSize.Item1
        End If

        ' Only the non-fit path clears the margin, so the picture box sits without spacing inside
        ' its container.
        pbScreenImage.Margin = New Padding(0)

        ' When the box is already locked to this size, its bounds are left untouched to avoid a
        ' redundant layout, and the same size is still returned.
        If pbScreenImage.MinimumSize = newImage AndAlso pbScreenImage.MaximumSize = newImage Then Return newImage

        ' Setting both limits to one size pins the picture box, because WinForms clamps Size
        ' between MinimumSize and MaximumSize, so the layout cannot stretch or shrink it.
        pbScreenImage.MinimumSize = newImage
        pbScreenImage.MaximumSize = newImage

        Return newImage

    End Function

    ''' <summary>
    ''' 获取合适的窗体大小
    ''' </summary>
    ''' <remarks>Item1：窗体、手机大小	 Item2:缩放比例（缩小后的 / 原始的）</remarks>
    Private Function GetFitSize(nowImage As Image) As Tuple(Of Size, Integer)

        ' The smaller of the two ratios wins so that the image fits inside the control in both
        ' directions while keeping its aspect; e.g. a 400x800 control and a 1080x2340 image give
        ' 0.370 and 0.342, so 0.342 is used, the size becomes 369x800, and Item2 is 34.
        Dim minNum = Math.Min(Me.Height / nowImage.Height, Me.Width / nowImage.Width)

        Dim intZoomScale = minNum * 100

        ' CInt rounds to the nearest integer (ties to even) instead of truncating, both for the
        ' target size and the percentage; Item1 is the Size of the image that Resize returns for
        ' those numbers.
        Return Tuple.Create(nowImage.Resize(CInt(nowImage.Width * minNum), CInt(nowImage.Height * minNum)).Size, CInt(intZoomScale))

    End Function

    ''' <summary>
    ''' Lays the toolbar out as a chain: AlignCenter gives the start of the centered group, and each
    ''' button begins at the previous one's Right, so the statement order is the visual order and
    ''' widening any button shifts every button placed after it.
    ''' </summary>
    Private Sub RefreshPhoneFunctionButtonSizeLocationBusiness()
        ' The restore button shows only while a manual zoom is active; btnOrigin_Click clears the
        ' flag, and the layout it forces hides the button again.
        btnOrigin.Visible = mHasManualZoom

        '根据是否显示手动放大得区域来刷新位置
        Dim nowLeft = pnlFunction.AlignCenter(0, 0, Width, pnlFunction.Height)

        btnScreenshot.Left = nowLeft

        btnBack.Left = btnScreenshot.Right
        btnHome.Left = btnBack.Right
        btnMenu.Left = btnHome.Right
        btnInput.Left = btnMenu.Right
        btnTaskList.Left = btnInput.Right

        btnFit.Left = btnTaskList.Right
        btnZoomIn.Left = btnFit.Right
        btnZoomOut.Left = btnZoomIn.Right
        btnRotate.Left = btnZoomOut.Right
        btnVideo.Left = btnRotate.Right
        btnFull.Left = btnVideo.Right
        btnDefinition.Left = btnFull.Right

        btnListening.Left = btnFull.Right

        btnFileManagement.Left = btnListening.Right
        btnClipBoard.Left = btnFileManagement.Right

        btnOrigin.Left = btnZoomIn.Right
    End Sub

    '''<summary>刷新InputBox的大小和位置</summary>
    Private Sub RefreshInputBoxSizeLocation()
        ' -25 puts the box above the control's top edge, out of the visible area, while it keeps
        ' its parent and can still take focus through InputBoxFocus.
        txtInputBox.Top = -25
    End Sub

    ''' <summary>
    ''' 发送刷新
    ''' </summary>
    Private Sub RefreshActionMenu()

    End Sub

#End Region '调用

#Region "WinControls"

#End Region

#Region "事件"

    '''<summary>If rotate, will use form height and width to resize the form, should get the form size and reset back to PictureBox  </summary>
    Private mFormSizeAfterRotation As Size

    ''' <summary>
    ''' Last non-zero picture box size, written at the start of RefreshScreenImage before the new
    ''' size is applied.
    ''' </summary>
    Private mPrevPictureBoxSize As Size

    ''' <summary>之前的控件宽度</summary>
    Private mPrevOuterWidth As Double

    Private mTextOutlinePen As Pen

#End Region

#Region "公开方法"

    '''<summary>把手机屏幕里面的截图显示出来</summary>
    Public Sub RefreshImage(imNewScreenImage As Image)
        ' Captured before the assignment, so only the first frame, arriving while the box had no
        ' image, triggers a forced layout and FitForm; later frames just swap the image and keep
        ' the current size.
        Dim isFirst = pbScreenImage.Image Is Nothing
        pbScreenImage.Image = imNewScreenImage

        If isFirst Then
            RefreshSizeLocation(True)
            FitForm()
        End If

    End Sub

    '''<summary>转换是否使用手机输入，使用手机输入的话就会使用文本框</summary>
    Public Sub UserTranscribe(blnUserTranscribe As Boolean)
    End Sub

    '''<summary>设置转换是否可以转换</summary>
    Public Sub EnabledTranscribe(blnEnabled As Boolean)
    End Sub

    Public Sub UserAirInput(blnUseAirIme As Boolean)
    End Sub

    Public Sub CanInput(blnCanInput As Boolean)
    End Sub

    Public Sub ForbidHandle(blnForbidHandle As Boolean)
    End Sub

    Private Sub SetVirtualDisplayButtonStatus(blnForbidHandle As Boolean)
    End Sub

    Private Sub SetCameraButtonStatus(blnForbidHandle As Boolean)
    End Sub

    '''<summary>更改屏幕图片的清晰度</summary>
    Public Sub ChangeQuality(quality As ScreenshotDefinition)
    End Sub

    ''' <summary>清晰度</summary>
    Public Sub Definition(quality As ScreenshotDefinition)
    End Sub

    Public Sub StopCamera(blnIsStopped As Boolean)


    End Sub

    Public Sub FlashChanged(blnIsFlashOn As Boolean)

    End Sub

    Public Sub SwitchCamera()
    End Sub

#End Region

#Region "内部事件"

    '''<summary>把焦点设置在输入框</summary>
    Private Sub InputBoxFocus()
        txtInputBox.Focus()
    End Sub

    '''<summary>执行截图</summary>
    Private Sub btnScreenshot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScreenshot.Click
        '执行截图
        RaiseEvent ScreenshotClick(sender, e)
    End Sub

    Private Sub btnScreenshot_MoreClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScreenshot.MoreClick
        ' Drops the save menu from the bottom center of the screenshot button; the coordinates are
        ' relative to the button, and \ is integer division.
        cmsSaveAS.Show(btnScreenshot, btnScreenshot.Width \ 2, btnScreenshot.Height)
    End Sub

    Private Sub smiSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles smiSaveAs.Click
        RaiseEvent SaveAsClick(sender, e)
    End Sub

    Private Sub smiOpenFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles smiOpenFolder.Click
        RaiseEvent OpenFolder(sender, e)
    End Sub

    Private Sub smiSaveToClip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles smiSaveToClip.Click
        RaiseEvent SaveToClip(sender, e)
    End Sub

    Private Sub btnVideo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent OpenVideo(sender, e)
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        RaiseEvent BackClick(sender, e)
    End Sub

    Private Sub btnHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHome.Click
        RaiseEvent HomeClick(sender, e)
    End Sub

    Private Sub btnMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMenu.Click
        RaiseEvent MenuClick(sender, e)
    End Sub

    Private Sub btnTaskList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaskList.Click
        RaiseEvent TaskListClick(sender, e)
    End Sub

    Private Sub btnInput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInput.Click
        RaiseEvent InputClick(sender, e)
    End Sub

    Private Sub btnDefinition_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent SwitchDefinition(sender, e)
    End Sub

    Private Sub btnFull_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        '全屏显示
        RaiseEvent FullClick(sender, e)
    End Sub

    Private Sub btnRotate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        '微调方向（/rad）
        RaiseEvent AmendRotate(sender, e)
    End Sub


    Private Sub btnMore_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent StartAnnotation(sender, e)
    End Sub

    Private Sub btnQuality_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ShowQuality(sender, e)
    End Sub

    Private Sub btnListening_Click(sender As Object, e As EventArgs) Handles btnListening.Click
        RaiseEvent ListeningClick(sender, e)
    End Sub

    Private Sub lnkRemoteControlPay_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
    End Sub

    '''<summary>取消旋转事件</summary>
    Private Sub frmActionMenu_VisibleChanged(sender As Object, e As EventArgs)

    End Sub

    '''<summary>取消旋转标识</summary>
    Private Sub frmActionMenu_HideActionChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>获取焦点的时候自动开始</summary>
    Private Sub txtInputBox_LostFocus(sender As Object, e As EventArgs)

    End Sub
    '''<summary>开启后台线程自动登录</summary>
    Private Sub AutoLogin(handler As ParameterizedThreadStart, objParas As Object)

    End Sub

    '''<summary>自动登录之后要做的处理</summary>
    Private Sub AutoLoginManageAccount(objObject As Object)
    End Sub

    Private Sub AutoLoginExchanged(objObject As Object)
    End Sub

#End Region '内部事件

#Region "鼠标事件"

    Private Sub pbScreenImage_MouseEnter(sender As Object, e As System.EventArgs) Handles pbScreenImage.MouseEnter

    End Sub

    ''' <summary>是否已经结束长按</summary>
    Private mHasClose As Boolean

    ''' <summary>鼠标点击的地方，长按的时候要与之比较，大于3像素就是移动，停留在当前就不移动</summary>
    Private mMouseDownLocation As Point

    ''' <summary>是否已经点击</summary>
    Private mHasMouseDown As Boolean

    ''' <summary>按住的时候是否一只停留在一个点（只有在移动超出一定的范围才能做折线，相隔非常近的都认为是鼠标未移动）</summary>
    Private mHasMousePressOnOnePoint As Boolean

    ''' <summary>可能发送了长按事件</summary>
    Private mHasSendLongPress As Boolean

    ''' <summary>鼠标点下的时间，如果按下的时候间隔了200ms，说明不是点击而是长按</summary>
    Private mMouseDownTimestamp As Long

    ''' <summary>开始按下的时候的位置</summary>
    Private mPrevCenterPointOnImage As Point

    Private mPrevSize As Size

    Private mSOSParentLocation As Point

    Private mCanClickOnTip As Boolean

    Private mDesktopImage As Image

    Private mSelectImage As Image

    Private mSelectRectangle As Rectangle

    Private mScreenRectangle As Rectangle

    Private mCanCapture As Boolean

    Private mLastPoint As Point

    Private mElements As List(Of IAnnotationElement)

    Private mCurrentDrawPath As GraphicsPath

    Private mCurrentElement As IAnnotationElement

    Private mMouseType As RemoteSupportMouseType

    Private Sub tmrLongPress_Tick(sender As Object, e As EventArgs) Handles tmrLongPress.Tick

    End Sub

    Private Sub pbScreenImage_MouseDown(sender As Object, e As MouseEventArgs) Handles pbScreenImage.MouseDown
        RaiseEvent ScreenImageMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' Moves over pnlContainer are forwarded too, so e.Location is relative to whichever control
    ''' raised the event; subscribers have to check sender before mapping the point onto the image.
    ''' </summary>
    Private Sub pbScreenImage_MouseMove(sender As Object, e As MouseEventArgs) _
        Handles pbScreenImage.MouseMove, pnlContainer.MouseMove
        RaiseEvent ScreenImageMouseMove(sender, e)
    End Sub


    Private Function LimitLocation(intNewX As Integer, intNewY As Integer) As Point

    End Function
    Private Sub pbScreenImage_MouseUp(sender As Object, e As MouseEventArgs) Handles pbScreenImage.MouseUp
        RaiseEvent ScreenImageMouseUp(sender, e)
    End Sub

    ''' <summary>在图片上滑动鼠标滚轮改变窗体大小</summary>
    Private Sub pbScreenImage_MouseWheel(sender As Object, e As MouseEventArgs) Handles pbScreenImage.MouseWheel
    End Sub

    ''' <summary>
    ''' 在窗体上滚动鼠标的滚轮
    ''' </summary>
    Public Sub FormMouseWheel(sender As Object, e As MouseEventArgs)


    End Sub
    Public Sub FormMouseDown(sender As Object, e As MouseEventArgs)
    End Sub

    ''' <summary>
    ''' Every key that reaches command-key processing becomes a FormKeyDown event and is reported as
    ''' handled, so the focused child, such as a toolbar button or txtInputBox, never gets that
    ''' key-down, and dialog keys like Tab or the arrows do not move focus; keyData carries the
    ''' modifier flags as well.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message,
                                           ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Form_KeyDown(Me, New KeyEventArgs(keyData))
        Return True
    End Function

    ''' <summary>The key-up of those keys is taken here too, so that a focused toolbar button does not click on it (Space).</summary>
    Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
        ' &H101 is WM_KEYUP; returning True marks the key-up as processed by this control, while
        ' key-down and character messages still go to the base class.
        Return m.Msg = &H101 OrElse MyBase.ProcessKeyPreview(m)
    End Function

    ''' <summary>
    ''' Public so the host form can forward its own key presses through the same FormKeyDown event
    ''' that ProcessCmdKey uses.
    ''' </summary>
    Public Sub Form_KeyDown(sender As Object, e As KeyEventArgs)
        RaiseEvent FormKeyDown(sender, e)
    End Sub

    Public Sub Form_KeyUp(sender As Object, e As KeyEventArgs)

    End Sub

    Public Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

#End Region

    Private Sub btnVideo_MoreClick(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>放大</summary>
    Private Sub btnZoomIn_Click(sender As Object, e As EventArgs)

        '已经放大到最大了，不能继续采样了
        If pbScreenImage.Image Is Nothing OrElse Me.Width >= pbScreenImage.Image.Size.Width Then Return

        '微调宽度，使得窗体宽度是偶数（偶数才能整除2）
        If Me.Width.IsAdjusting() Then
            Me.Width += 1
        End If

        '开始记忆手动操作图片
        If mHasManualZoom Then
        Else
            ' The size before manual zoom is recorded only on the first zoom, so repeated clicks
            ' keep the original size rather than an intermediate one.
            mSizeBeforeManualZoom = New Size(pbScreenImage.Width, pbScreenImage.Height)
        End If

        ' Each click assigns the same fixed ratio instead of multiplying it onto the previous one.
        mManualZoomRatio = 1.768 * 2

        '获取放大缩小后的大小
        Dim newSize = pbScreenImage.CalcNewSize(mManualZoomRatio, mManualZoomRatio)

        ' The layout runs before mHasManualZoom is set, so on the first zoom the toolbar still
        ' sees False and btnOrigin only appears on the following layout.
        RefreshSizeLocation()


        mHasManualZoom = True


    End Sub

    Private Sub btnZoomOut_Click(sender As Object, e As EventArgs)

        '已经缩小到最小了
        If Me.Width <= mInlineMaxWidth * 0.3 Then Return

        '开始记忆手动操作图片
        If mHasManualZoom Then
        Else
            mSizeBeforeManualZoom = New Size(pbScreenImage.Width, pbScreenImage.Height)
        End If

        ' Reciprocal of the zoom-in ratio, so one zoom in and one zoom out ask for inverse
        ' factors.
        mManualZoomRatio = 1.0 / (1.768) / 2.0

        '获取放大缩小后的大小
        Dim newSize = pbScreenImage.CalcNewSize(mManualZoomRatio, mManualZoomRatio)

        RefreshSizeLocation()

        mHasManualZoom = True


    End Sub

    '''<summary>获取鼠标在图片上的相对位置</summary>
    Private Function GetCenterPointOnImage() As Point

    End Function

    Private Sub ucAirMirrorControl_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    Private Function IsEnlarge() As Boolean

    End Function

    Private Sub btnOrigin_Click(sender As Object, e As EventArgs) Handles btnOrigin.Click
        ' Clearing the flag first lets the forced layout below hide btnOrigin again.
        mHasManualZoom = False
        ' MinimumSize equals MaximumSize after RefreshScreenImage, so this returns the box to the
        ' locked size.
        pbScreenImage.Size = pbScreenImage.MinimumSize
        RefreshSizeLocation(True)
    End Sub

    Private Sub btnFit_Click(sender As Object, e As EventArgs) Handles btnFit.Click

        ' Set before FitForm so that its refresh takes the fit branch of RefreshScreenImage; when
        ' not maximized only the flag changes, and the next layout picks it up.
        mIsFit = True

        FitForm()

    End Sub

    Private Sub FitForm()
        If Not Maximize Then
            Return
        End If

        RefreshSizeLocation()
    End Sub

    '''<summary>设置屏幕录制的时间</summary>
    Public Sub SetScreenRecordingTime(strText As String)
        MoveScreenRecordingTime()
    End Sub

    Private Sub MoveScreenRecordingTime()

    End Sub

    Private Sub ucAirMirrorControl_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        ' The tips and the input box are placed relative to both the control and the picture, so
        ' they are repositioned whenever either one moves, not only on resize.
        MoveTip()
        MovePauseedTip()
        RefreshInputBoxSizeLocation()
    End Sub

    Private Sub pbScreenImage_LocationChanged(sender As Object, e As EventArgs) Handles pbScreenImage.LocationChanged
        MoveTip()
        MovePauseedTip()
        RefreshInputBoxSizeLocation()
    End Sub

    Public Sub SetTip(strText As String, Optional args As Boolean = False)

        If args = False Then Return

    End Sub

    Private Sub mTip_OnClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub MoveTip()

    End Sub

    Public Sub SetPausedTipVisible(blnVisible As Boolean)
        MovePauseedTip()
    End Sub

    Private Sub MovePauseedTip()

    End Sub

    ''' <summary>标记线条的颜色</summary>
    Private ReadOnly Property mAnnotationColor As Color

    ''' <summary>标记线条的宽度</summary>
    Private ReadOnly Property mAnnotationWidth As Integer

    ''' <summary>标记的文字</summary>
    Private ReadOnly Property mAnnotationFontSize As Integer

    Private Sub pbScreenImage_Paint(sender As Object, e As PaintEventArgs) Handles pbScreenImage.Paint

    End Sub

    Private Sub DrawPaths(g As Graphics)
    End Sub

    Private Sub rdbAnnotatinType_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>显示设置</summary>
    Private Sub ShowSetting()
    End Sub

    Private Sub OnAnnotationSettingChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub pnlAnnotation_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlAnnotation.MouseDown
    End Sub

    Private Sub pnlAnnotation_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlAnnotation.MouseMove
    End Sub

    Private Function LimitMouseLocation(mouseLocation As Point) As Point
    End Function

    Private Sub pnlAnnotation_MouseUp(sender As Object, e As MouseEventArgs) Handles pnlAnnotation.MouseUp

    End Sub

    Private Sub EndAnnotationText()
    End Sub

    Private Sub HideAnnotationText()
    End Sub

    ''' <summary>当前这一次编辑 的文字</summary>
    Private txtCurrent As AlphaBlendTextBox

    Private Sub txtCurrent_TextChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>编辑完文字之后的图</summary>
    Private mResultImage As Image

    Private Sub CreateResultImage()
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
    End Sub

    Public Sub ExitAnnotation()
    End Sub

    Private Sub btnDiscard_Click(sender As Object, e As EventArgs) Handles btnDiscard.Click
    End Sub

    Private Sub btnUndo_Click(sender As Object, e As EventArgs) Handles btnUndo.Click
    End Sub

    Private Sub pnlAnnotation_Resize(sender As Object, e As EventArgs) Handles pnlAnnotation.Resize
    End Sub

    Private Sub rdbRectangle_Click(sender As Object, e As EventArgs) Handles rdbRectangle.Click

    End Sub

    Private Sub InitAnnotationRatios()
    End Sub

    Private Sub btnGesture_Click(sender As Object, e As EventArgs) Handles btnGesture.Click
    End Sub

    ''' <summary>是否正在监听</summary>
    Private mEnableGesture As Boolean

    ''' <summary>
    ''' Stores the listening flag and swaps the button icon on every call; the tip is optional and
    ''' built new each time it is shown.
    ''' </summary>
    Public Sub SetListentingState(blnEnable As Boolean, blnShowTip As Boolean)
        mEnableGesture = blnEnable
        btnListening.Image = If(blnEnable, My.Resources.FullScreenButtonListeningOn, My.Resources.AirMirror功能条_LISTENING)
        If Not blnShowTip Then Return
        ' Manual start position lets TipLocation decide where the tip appears; it is set after
        ' Show to a point TipHeight pixels above the listening button's top-left corner, in screen
        ' coordinates.
        Dim tip As New frmListenTip() With {.BackColor = Color.FromArgb(76, 157, 246), .ForeColor = Color.White, .StartPosition = FormStartPosition.Manual}
        ' The text is looked up through LanguageInterface by the key ListeningOn or ListeningOff,
        ' depending on the new state.
        tip.SetText(LanguageInterface.GetInstance().GetString(If(blnEnable, "ListeningOn", "ListeningOff")))
        tip.Show()
        tip.TipLocation = btnListening.PointToScreen(New Point(0, -tip.TipHeight))
    End Sub

    ''' <summary>
    ''' Base for input states: it holds the owning control so subclasses can call its public members
    ''' such as FireMouseDown, and its overridable mouse and toolbar hooks do nothing by default, so
    ''' a subclass overrides only what it needs.
    ''' </summary>
    Public Class StateBase

        Protected mParentControl As ucAirMirrorControl

        Public Sub New(parentControl As ucAirMirrorControl)
            mParentControl = parentControl
        End Sub

        Public Overridable Sub MouseDown(sender As Object, e As MouseEventArgs)
        End Sub

        Public Overridable Sub MouseMove(sender As Object, e As MouseEventArgs)
        End Sub

        Public Overridable Sub MouseUp(sender As Object, e As MouseEventArgs)
        End Sub

        Public Overridable Sub ShowTool()
        End Sub

    End Class

    ''' <summary>
    ''' Input state for remote-control accessibility; it passes the control to StateBase and
    ''' overrides the three mouse hooks.
    ''' </summary>
    Public Class RemoteControlAccessibilityState
        Inherits StateBase

        Public Sub New(parentControl As ucAirMirrorControl)
            MyBase.New(parentControl)
        End Sub

        Public Overrides Sub MouseDown(sender As Object, e As MouseEventArgs)
        End Sub

        Public Overrides Sub MouseMove(sender As Object, e As MouseEventArgs)
        End Sub

        Public Overrides Sub MouseUp(sender As Object, e As MouseEventArgs)
        End Sub

    End Class

End Class
