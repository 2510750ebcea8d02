' Defines a custom-painted WinForms control whose constructor is the only member that does any
' work: it enables transparent backgrounds, selectability and double-buffered user painting, then
' creates a ToolTip. Every property getter returns a fixed value (Nothing, True or 0), and every
' setter discards its argument. As a result, the backing fields declared in the variables region
' keep their language defaults, apart from m_TextToolTip. The event and paint overrides have empty
' bodies and do not call their MyBase counterparts, so the matching public events are not raised.
' Option Explicit On makes the compiler reject any undeclared variable in this file.
Option Explicit On
Imports quameVik.Components

''' <summary>
''' DefaultEvent marks Click as the event the Windows Forms designer wires up when the control is
''' double-clicked at design time.
''' </summary>
<System.ComponentModel.DefaultEvent("Click")> _
Public Class tbButtonSeparateMore

    ''' <summary>
    ''' 初始化自绘控件
    ''' </summary>
    Public Sub New()
        ' SupportsTransparentBackColor has to be switched on before the next line, because
        ' WinForms throws an ArgumentException when BackColor is set to a transparent color on a
        ' control without this style.
        MyBase.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' With the style set, a transparent BackColor lets the parent's background show through
        ' wherever painting leaves pixels untouched.
        Me.BackColor = Color.Transparent

        '添加任何初始化到。组件。
        '按钮可响应鼠标，获取并失去焦点
        MyBase.SetStyle(ControlStyles.Selectable, True)
        '使用双缓冲 
        MyBase.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        '创建提示文本窗口
        m_TextToolTip = New ToolTip()
    End Sub
    ''' <summary>
    ''' Chains to the parameterless constructor first so the styles and the ToolTip are in place,
    ''' then hands the flag to the Selectable property. That property's setter stores nothing, and
    ''' its getter reports True whatever was passed here.
    ''' </summary>
    Public Sub New(ByVal blnSelectable As Boolean)
        Me.New()
        Me.Selectable = blnSelectable
    End Sub
#Region "属性"
    ''' <summary>
    ''' 获取或设置按钮隔断
    ''' </summary>
    Public Property tbSeparateImage As Image
        Get
            ' The getter returns Nothing and the setter keeps nothing, so assigning an image and
            ' reading it back yields Nothing. Neither accessor touches m_SeparateImage.
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property
    Private m_SeparateImage As Image
    ''' <summary>
    ''' 获取或设置“更多”按钮图片，展开状态
    ''' </summary>
    Public Property tbMoreImageOpen As Image
        Get
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property
    Private m_MoreImageOpen As Image
    ''' <summary>
    ''' 获取或设置“更多”按钮图片，关闭状态
    ''' </summary>
    Public Property tbMoreImageClose As Image
        Get
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property
    Private m_MoreImageClose As Image
    ''' <summary>
    ''' 获取或设置“更多”按钮图片状态
    ''' </summary>
    Public Property tbMoreImageState As MoreState
        Get
            ' Nothing converted to MoreState is its zero value, Close, so this property reads as
            ' Close regardless of earlier assignments.
            Return Nothing
        End Get
        Set(ByVal Value As MoreState)
        End Set
    End Property
    ''' <summary>
    ''' Close is explicitly 0, so it is also the default value of any MoreState variable or field,
    ''' including m_MoreImageState.
    ''' </summary>
    Public Enum MoreState
        Close = 0
        Open = 1
    End Enum
    Private m_MoreImageState As MoreState
    ''' <summary>
    ''' 命中“更多”按钮区域
    ''' </summary>
    Private m_rectMoreImage As Rectangle
    ''' <summary>
    ''' 获取一个值，该值指示控件是否可响应用户交互
    ''' </summary>
    Public Property Selectable As Boolean
        Get
            ' Reports True even after the overloaded constructor passes False.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    ''' <summary>
    ''' 获取或设置一个值，该值指示是否启用该控件。
    ''' </summary>
    Public Shadows Property Enabled As Boolean
        Get
            ' Shadows hides Control.Enabled only for references typed as this class. Code holding
            ' the control as a Control still reads and writes the base Enabled, which is what
            ' gates input.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    Private m_ReadOnly As Boolean
    ''' <summary>
    ''' The brackets escape ReadOnly, a Visual Basic keyword, so it can serve as a property name.
    ''' The getter returns True without reading m_ReadOnly.
    ''' </summary>
    Public Property [ReadOnly] As Boolean
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' 获取或设置控件文本
    ''' </summary>
    Public Shadows Property Text As String
        Get
            ' Like Enabled, this Shadows the base Text, so callers typed as Control reach
            ' Control.Text rather than this accessor, which returns Nothing.
            Return Nothing
        End Get
        Set(ByVal Value As String)
        End Set
    End Property
    Private m_Text As String
    ''' <summary>
    ''' 获取或设置文本间隔符
    ''' </summary>
    Public Property tbSplit As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' 获取或设置鼠标离开时背景图片
    ''' </summary>
    Public Property tbImageMouseLeave As Image
        Get
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property

    ''' <summary>
    ''' 获取或设置鼠标经过时背景图片
    ''' </summary>
    Public Property tbImageMouseHover As Image
        Get
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property

    ''' <summary>
    ''' 获取或设置鼠标按下时背景图片
    ''' </summary>
    Public Property tbImageMouseDown As Image
        Get
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property

    ''' <summary>
    ''' 是否在按钮后面显示省略号
    ''' </summary>
    Public Property tbEndEllipsis As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Shadows the base AutoSize, so layout code that reads Control.AutoSize through a base
    ''' reference does not see the True returned here.
    ''' </summary>
    Public Shadows Property AutoSize As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' 是否根据图片大小自动调整按钮大小
    ''' </summary>
    ''' <value>True:根据图片大小自动调整按钮大小；False:不调整</value> 
    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("是否根据图片大小自动调整按钮大小")>
    Public Property tbAutoSize As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' 是否根据Icon与Text自动调整按钮大小
    ''' </summary>
    ''' <value>True:根据Icon与Text自动调整按钮大小；False:不调整</value> 
    <System.ComponentModel.Description("是否根据Icon与Text自动调整按钮大小"), _
     System.ComponentModel.Browsable(True)>
    Public Property tbAutoSizeEx As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' 按钮显示文本
    ''' </summary>
    Public Property tbText As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' 正常状态下的文字颜色
    ''' </summary>
    Public Property tbTextColor As Color
        Get
            ' Nothing as a Color is Color.Empty, whose IsEmpty is True and whose alpha is 0, so
            ' drawing with it would be fully transparent.
            Return Nothing
        End Get
        Set(ByVal value As Color)
        End Set
    End Property

    ''' <summary>
    ''' 鼠标悬停状态下的文字颜色
    ''' </summary>
    Public Property tbTextColorHover As Color
        Get
            Return Nothing
        End Get
        Set(ByVal value As Color)
        End Set
    End Property

    ''' <summary>
    ''' 鼠标按下状态下的文字颜色
    ''' </summary>
    Public Property tbTextColorDown As Color
        Get
            Return Nothing
        End Get
        Set(ByVal value As Color)
        End Set
    End Property

    ''' <summary>
    ''' 禁用时文字颜色，仅在开启自绘的时候有效，跟随系统默认的不自绘可以在BIN里面设置样式
    ''' </summary>
    Public Property tbTextColorDisable As Color
        Get
            Return Nothing
        End Get
        Set(ByVal value As Color)
        End Set
    End Property

    ''' <summary>
    ''' 按钮上显示的文本位置，默认紧贴MoreIcon
    ''' </summary>
    Public Property tbTextAlign As ContentAlignment
        Get
            ' Nothing as ContentAlignment is the integer 0, which matches none of the named
            ' alignment members. A Select Case over this value therefore hits no named case.
            Return Nothing
        End Get
        Set(ByVal value As ContentAlignment)
        End Set
    End Property

    ''' <summary>
    ''' 按下按钮的时候文字水平偏移量
    ''' </summary>
    Public Property tbTextMouseDownPlace As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' 获取或设置按钮的Icon，通常是ico格式，Icon与tbImage互斥，优先Icon
    ''' </summary>
    Public Property tbIconImage As Image
        Get
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property

    ''' <summary>
    ''' 鼠标离开Button，按钮的小图标
    ''' </summary>
    Public Property tbIconMouseLeave As Image
        Get
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property

    ''' <summary>
    ''' 鼠标悬停按钮上，按钮的小图标
    ''' </summary>
    Public Property tbIconMouseHover As Image
        Get
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property

    ''' <summary>
    ''' 鼠标按下Button，按钮的小图标
    ''' </summary>
    Public Property tbIconMouseDown As Image
        Get
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property

    ''' <summary>
    ''' Icon状态
    ''' </summary>
    Public Property tbIconImageState As ImageState
        Get
            Return Nothing
        End Get
        Set(ByVal value As ImageState)
        End Set
    End Property


    ''' <summary>
    ''' 按钮Icon显示的位置一般是ImageAlign.MiddleLeft,该颜色仅在Icon不为空时有效
    ''' </summary>
    Public Property tbIconImageAlign As ContentAlignment
        Get
            Return Nothing
        End Get
        Set(ByVal value As ContentAlignment)
        End Set
    End Property

    ''' <summary>
    ''' 是否选中的时候在Icon那里始终保留一片区域
    ''' </summary>
    Public Property tbIconHoldPlace As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Property tbIconPlaceText As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' 是否显示按钮的Icon图片，仅在Icon不为空时有效Default:Icon不为空时，True
    ''' </summary>
    ''' <value>True:显示Icon图片;False:不显示</value>
    ''' <remarks>Icon为空的时候按钮不显示Icon</remarks>
    Public Property tbIconMore As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' 控件的气泡提示
    ''' </summary>
    Public Property tbToolTip As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property


    ''' <summary>
    ''' 显示在按钮上的提示文字颜色，仅在允许在按钮上显示提示文本的时候有效
    ''' </summary>
    <System.ComponentModel.Description("显示在按钮上的提示文字颜色，仅在允许在按钮上显示提示文本的时候有效")>
    Public Property tbToolTipColor As Color
        Get
            Return Nothing
        End Get
        Set(ByVal value As Color)
        End Set
    End Property

    ''' <summary>
    ''' 显示在按钮上的提示文字字体，仅在允许在按钮上显示提示文本的时候有效
    ''' </summary>
    <System.ComponentModel.Description("显示在按钮上的提示文字字体，仅在允许在按钮上显示提示文本的时候有效"), _
    System.ComponentModel.Browsable(True)>
    Public Property tbToolTipFont As Font
        Get
            ' Returns Nothing, so code that measures or draws with this font has to supply its own
            ' Font or test for Nothing first.
            Return Nothing
        End Get
        Set(ByVal value As Font)
        End Set
    End Property

    ''' <summary>
    ''' 显示在按钮上的提示文字的位置
    ''' </summary>
    Public Property tbToolTipTextAlign As ContentAlignment
        Get
            Return Nothing
        End Get
        Set(ByVal value As ContentAlignment)
        End Set
    End Property

    ''' <summary>
    ''' 是否允许在按钮上显示提示文本
    ''' </summary>
    Public Property tbShowToolTipOnButton As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' 选中的时候，按钮的Icon能否漂移，
    ''' </summary>
    ''' <value>True:能漂移;False:不能漂移</value>
    Public Property tbAdriftIconWhenHover As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property


    ''' <summary>
    ''' 是否显示文字阴影
    ''' </summary>
    <System.ComponentModel.Description("是否显示文字阴影"), _
    System.ComponentModel.Browsable(True)>
    Public Property tbShadow As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' 文字阴影的颜色
    ''' </summary>
    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("文字阴影的颜色")>
    Public Property tbShadowColor As Color
        Get
            Return Nothing
        End Get
        Set(ByVal value As Color)
        End Set
    End Property

    ''' <summary>
    ''' 文字阴影和文字的偏移量
    ''' </summary>
    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("文字阴影和文字的偏移量")>
    Public Property tbShadowOffset As Point
        Get
            ' Nothing as a Point is Point.Empty, an offset of (0, 0), so a shadow drawn at this
            ' offset would sit exactly under the text.
            Return Nothing
        End Get
        Set(ByVal value As Point)
        End Set
    End Property

    ''' <summary>
    ''' 在按钮右上角显示的数字气泡的值，显示于右上角
    ''' </summary>
    Public Property tbBadgeNumber As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' 气泡数字 tbBadgeNumber 的偏移量
    ''' </summary>
    ''' <value>tbBadgeNumberOffset.X 代表X轴方向的偏移量，如果值为 -5.则数字向左边移动5像素;tbBadgeNumberOffset.Y 代表Y轴方向的偏移量，如果值为 -5.则数字向上移动5像素</value>
    <System.ComponentModel.Description("气泡数字 tbBadgeNumber 的偏移量"), _
    System.ComponentModel.Browsable(True)>
    Public Property tbBadgeNumberOffset As Point
        Get
            ' Returns Point.Empty. Per the value remarks, (-5, -5) would move the badge 5 pixels
            ' left and 5 up, while (0, 0) leaves it at its base position.
            Return Nothing
        End Get
        Set(ByVal value As Point)
        End Set
    End Property

    ''' <summary>
    ''' 绑定控件的窗体，用于绑定相关事件，使界面与控件交互（建议使用）
    ''' </summary>
    ''' <value>如果是UserControl控件，BindingForm用于绑定UserControl控件的宿主窗体，BindingForm绑定宿主窗体的目的在于ReadOnly与窗体状态的关键.
    '''      如果是窗体控件BindingForm用于绑定此实例所在窗体，不属于任何控件，只是为了调用按钮事件时与宿主窗体(无边框普通窗体显示)交互。</value>
    Public Property BindingForm As Form
        Get
            ' Returns Nothing, so any caller reaching the host form through this property must
            ' handle the case of no form.
            Return Nothing
        End Get
        Set(ByVal value As Form)
        End Set
    End Property

    ''' <summary>
    ''' 按钮背景图，用于在鼠标移动到按钮的时候显示一个背景图片
    ''' </summary>
    Public Property tbBackgroundImage As Image
        Get
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property

    ''' <summary>
    ''' 按钮背景图片状态
    ''' </summary>
    Public Property tbBackgroundImageState As ImageState
        Get
            Return Nothing
        End Get
        Set(ByVal value As ImageState)
        End Set
    End Property
#Region "适用于DropDown Button"
    ''' <summary>
    ''' 控件只读的时候，显示的文字与ReadOnly一起用,应用于DropDown Button,Text属性读字典显示文字用
    ''' </summary>
    Public Property tbReadOnlyText As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' 控件只读的时候，显示的文字时候跟随一个Icon,与ReadonlyText用一起可以实现一个只读的下拉按钮
    ''' </summary>
    Public Property tbIconReadOnly As Image
        Get
            Return Nothing
        End Get
        Set(ByVal value As Image)
        End Set
    End Property
#End Region
    ''' <summary>
    ''' 按钮上面显示 New 图标
    ''' </summary>
    Public Property tbShowNew As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    ''' <summary>
    ''' 按钮状态应该加上Visible属性
    ''' </summary>
    Public Property VisibleEx As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    ''' <summary>
    ''' The (sender, e) signature matches EventHandler, so any method taking Object and EventArgs
    ''' can be attached with AddHandler.
    ''' </summary>
    Public Event MoreStateChanged(ByVal sender As Object, ByVal e As EventArgs)
#End Region
#Region "方法"
    ''' <summary>
    ''' Private with an empty body; calling it neither raises MoreStateChanged nor changes any
    ''' field.
    ''' </summary>
    Private Sub OnMoreStateChanged()
    End Sub
    Private Sub SetTipText()
    End Sub
    ''' <summary>
    ''' Public with an empty body, so calling it leaves Size unchanged whatever tbAutoSize or
    ''' tbAutoSizeEx report.
    ''' </summary>
    Public Sub AdjustSize()
    End Sub


    ''' <summary>
    ''' mSize and mMinSize start as Size.Empty, with width and height 0, and mVisibleEx starts as
    ''' False.
    ''' </summary>
    Private mSize As Size
    Private mMinSize As Size
    Private mVisibleEx As Boolean
    Private Sub ReSetSize()
    End Sub

#Region "控件事件"
    ''' <summary>
    ''' Without a call to MyBase.OnTextChanged, handlers attached to TextChanged are not invoked.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Control.OnFontChanged invalidates the control, raises FontChanged and passes the change on
    ''' to child controls; skipping the base call means none of these happen.
    ''' </summary>
    Protected Overrides Sub OnFontChanged(ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' PaddingChanged handlers do not run, because the base method that raises the event is not
    ''' called.
    ''' </summary>
    Protected Overrides Sub OnPaddingChanged(ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' LocationChanged is not raised, and m_LastLocation is not updated on a move.
    ''' </summary>
    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Control.OnResize repaints when ResizeRedraw is set and raises Resize; with the base call
    ''' skipped, neither happens when the control is resized.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' MouseEnter handlers do not run, and m_MouseState keeps its previous value when the pointer
    ''' enters.
    ''' </summary>
    Protected Overloads Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' MouseLeave handlers do not run, and no state is reset when the pointer leaves.
    ''' </summary>
    Protected Overloads Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Click is the DefaultEvent, yet without MyBase.OnClick the handler the designer wires to
    ''' Click is never called.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Pointer movement updates neither m_MouseState nor the hit rectangles m_RectIcon and
    ''' m_rectMoreImage, and MouseMove handlers do not run.
    ''' </summary>
    Protected Overloads Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    ''' <summary>
    ''' MouseDown handlers are reached only through MyBase.OnMouseDown, which this override does not
    ''' call.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    ''' <summary>
    ''' MouseUp handlers do not run, because the base method that raises the event is not called.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    ''' <summary>
    ''' GotFocus is raised by the base method, so with no base call, focus arrival is not reported
    ''' to handlers.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Likewise, LostFocus handlers are not invoked when focus leaves.
    ''' </summary>
    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Key presses are not forwarded to KeyDown handlers, since MyBase.OnKeyDown is not called.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

#End Region
    ''' <summary>
    ''' Draws nothing and skips MyBase.OnPaint, so Paint handlers do not run. Because UserPaint and
    ''' AllPaintingInWmPaint are set, the visible result is only what background painting produces,
    ''' which with the transparent BackColor is the parent's background.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
#End Region
#Region "变量"
    ''' <summary>
    ''' m_ReadOnlyText starts False, and the image fields here start as Nothing, since no accessor
    ''' writes them.
    ''' </summary>
    Private m_ReadOnlyText As Boolean
    Private m_IconReadOnly As Image
    Private m_imgMouseLeave As Image
    Private m_imgMouseHover As Image
    Private m_imgMouseDown As Image
    ''' <summary>
    ''' 控件状态
    ''' </summary>
    Protected m_MouseState As MouseStates
    ''' <summary>
    ''' 鼠标进入按钮区域,包含Icon区域
    ''' </summary>
    Protected m_RectIcon As Rectangle
    ''' <summary>
    ''' These text colors default to Color.Empty, the same value the matching property getters
    ''' return.
    ''' </summary>
    Private m_TextColor As Color
    Private m_TextColorHover As Color
    Private m_TextColorDown As Color
    Private m_TextColorDisable As Color
    Private m_TextAlign As ContentAlignment

#Region "Icon"
    ''' <summary>
    ''' The icon fields default to Nothing and m_IconState to the zero value of ImageState.
    ''' </summary>
    Private m_Icon As Image
    Private m_IconState As ImageState
    ''' <summary>
    ''' 鼠标离开Button，按钮的小图标
    ''' </summary>
    Private m_IconMouseLeave As Image

    ''' <summary>
    ''' 鼠标悬停按钮上，按钮的小图标
    ''' </summary>
    Private m_IconMouseHover As Image

    ''' <summary>
    ''' 鼠标按下Button，按钮的小图标
    ''' </summary>
    Private m_IconMouseDown As Image

    ''' <summary>
    ''' 选择按钮Icon显示的位置
    ''' </summary>
    Private m_IconImageAlign As ContentAlignment
    ''' <summary>
    ''' 选中的时候在Icon那里保留一片空白区域，如果没有ICon，那里就显示空白
    ''' </summary>
    Private m_IconHoldPlace As Boolean
    ''' <summary>
    ''' 本来是跟随Icon位置的文本紧贴Icon至少3个像素（可以自定义）
    ''' </summary>
    Private m_IconPlaceText As Integer

    ''' <summary>
    ''' Starts False, while tbIconMore reports True, so the field and the property do not agree.
    ''' </summary>
    Private m_ShowMoreIcon As Boolean

#End Region
#Region "文本"
    Private m_AdriftIconWhenHover As Boolean


#End Region
#Region "提示文本"

    ''' <summary>
    ''' 提示文本距离上面控件的间隔
    ''' </summary>
    ''' <remarks>即显示的提示文字距离上面Icon的最小间隔，或者左边间隔，没有则距离控件边界</remarks>
    Protected m_CloseSize As Size
    ''' <summary>
    ''' 文本和前面的占位，一般是Icon的Icon
    ''' </summary>
    Protected m_CloseHoldPlace As Integer
    ''' <summary>
    ''' 按钮的气泡提示
    ''' </summary>
    Private m_ToolTip As String
    ''' <summary>
    ''' 气泡提示字体颜色
    ''' </summary>
    Private m_ToolTipColor As Color
    ''' <summary>
    ''' 气泡提示字体样式
    ''' </summary>
    Private m_ToolTipFont As Font
    ''' <summary>
    ''' 是否显示文本
    ''' </summary>
    Private m_ShowToolTipOnButton As Boolean
 
    ''' <summary>
    ''' 提示文本和上方控件图片的距离
    ''' </summary>
    Private m_TextSpaceTip As Integer
    ''' <summary>
    ''' 提示文本对齐方式
    ''' </summary>
    Private m_ToolTipTextAlign As ContentAlignment
#End Region
    ''' <summary>
    ''' Starts at 0, matching what tbTextMouseDownPlace returns.
    ''' </summary>
    Private m_TextMouseDownPlace As Integer
    ''' <summary>
    ''' 是否显示气泡，气泡和控件绑定
    ''' </summary>
    Private m_ShowToolTip As Boolean
    ''' <summary>
    ''' 存放气泡控价
    ''' </summary>
    Private m_TextToolTip As ToolTip
#Region "背景图片"
    ''' <summary>
    ''' Starts as Nothing, so no hover background exists until code assigns one here.
    ''' </summary>
    Private m_ImageBackground As Image

    ''' <summary>
    ''' 背景图片状态
    ''' </summary>
    Private m_ImageBackgroundState As ImageState
#End Region
#Region "调整大小"
    ''' <summary>
    ''' 是否根据图片大小自动调整控件大小
    ''' </summary>
    Private m_AutoSize As Boolean
    ''' <summary>
    ''' 是否根据Icon的Icon与Image和Text自动调整按钮大小
    ''' </summary>
    Private m_AutoSizeEx As Boolean
#End Region
#Region "阴影"
    ''' <summary>
    ''' Shadow defaults are Color.Empty, an offset of (0, 0) and False; note that tbShadow reports
    ''' True.
    ''' </summary>
    Private m_ShadowColor As Color
    Private m_ShadowOffset As Point
    Private m_Shadow As Boolean
#End Region
    ''' <summary>
    ''' Starts False, while tbEndEllipsis returns True.
    ''' </summary>
    Private m_EndEllipsis As Boolean
#Region "气泡数字"
    ''' <summary>
    ''' 气泡数字的字体
    ''' </summary>
    Private m_BadgeFont As Font
    ''' <summary>
    ''' 气泡数字的值
    ''' </summary>
    Private m_BadgeNumber As Integer
    ''' <summary>
    ''' 气泡值的偏移量
    ''' </summary>
    Private m_BadgeNumberOffset As Point
#End Region
    ''' <summary>
    ''' 储存控件上级所在的窗体
    ''' </summary>
    Private m_BindingForm As Form

    ''' <summary>
    ''' A second ToolTip reference, separate from m_TextToolTip. The constructor creates only
    ''' m_TextToolTip, so this one stays Nothing until something assigns it.
    ''' </summary>
    Private m_ToolTipControl As ToolTip
    ''' <summary>
    ''' 记录控件上一次的位置，需连续进行改变气泡位置，记录的目的在于尽量减小移动控件的时候的字体稳定性
    ''' </summary>
    Private m_LastLocation As Point
    ''' <summary>
    ''' 记录控件上一次的大小，需连续进行改变气泡位置，记录的目的在于尽量减小移动控件的时候的字体稳定性
    ''' </summary>
    Private m_LastSize As Size
    ''' <summary>
    ''' Starts as Nothing, like the other image fields in this region.
    ''' </summary>
    Private m_BadgeImage As Image
    ''' <summary>
    ''' 是否显示 New
    ''' </summary>
    Private m_ShowNew As Boolean
#End Region

End Class
