' A grid row that holds its own styling settings and forwards the owning grid's double-click to a
' row-level DoubleClick event. The styling covers a separator, background colours and images for
' normal and focus states, a focus type and a key. On its first Paint the row attaches handlers to
' the grid's MouseMove, MouseDown and DoubleClick, and it records the clip rectangle on every
' Paint. Derived rows override Paint and call this base Paint first, so the subscription happens
' before their own drawing.
Imports quameVik.Components
Imports System.Drawing.Drawing2D

Public Class AirDataGridViewBaseRow
	Inherits DataGridViewRow
	Protected mSeparateEnabled As Boolean ''''是否有默认的分割线
	Protected mSeparateColor As Color   '''Separate的GDI 的实例
	Protected mBackgroundColor As Color  ''''''背景颜色
	Protected mFocusBackgroundColor As Color   ''''''焦点背景颜色
	Protected mBackgroundImage As Image ''''''背景图片
	Protected mFocusBackgroundImage As Image   ''''''焦点背景图片
	Protected mName As String
	''' <summary>
	''' Only ever set to True, right after Paint attaches the grid handlers, so each row instance
	''' subscribes once no matter how often it repaints.
	''' </summary>
	Dim mAddMouseEvent As Boolean
	Protected mFocusType As AirDataGridViewRowFocusType

	''' <summary>
	''' Overwritten on every Paint with the clip rectangle the grid supplied, and exposed through
	''' tbClipBounds.
	''' </summary>
	Protected mClipBounds As Rectangle

	Protected mMouseEnter As Boolean  ''''' 鼠标是否滑入
	Protected mFocus As Boolean  ''''' 固定默认焦点
	Protected mKey As String  ''''''控制一些特殊事件  比如群组
	Public Property tbName As String
		Get
			Return mName
		End Get
		Set(value As String)
			mName = value
		End Set
	End Property


	Public Property tbBackgroupColor As Color
		Get
			Return mBackgroundColor
		End Get
		Set(value As Color)
			mBackgroundColor = value
		End Set
	End Property
	Public Property tbFocusBackgroundColor As Color
		Get
			Return mFocusBackgroundColor
		End Get
		Set(value As Color)
			mFocusBackgroundColor = value
		End Set
	End Property

	Public Property tbSeparateColor As Color
		Get
			Return mSeparateColor
		End Get
		Set(value As Color)
			mSeparateColor = value
		End Set
	End Property

	Public Property tbSeparateEnabled As Boolean
		Get
			Return mSeparateEnabled
		End Get
		Set(value As Boolean)
			mSeparateEnabled = value
		End Set
	End Property

	Public Property tbBackgroundImage As Image
		Get
			Return mBackgroundImage
		End Get
		Set(value As Image)
			mBackgroundImage = value
		End Set
	End Property
	Public Property tbFocusBackgroundImage As Image
		Get
			Return mFocusBackgroundImage
		End Get
		Set(value As Image)
			mFocusBackgroundImage = value
		End Set
	End Property

	Public Property tbSplit As String
		Set(value As String)

		End Set
		Get
			Return Nothing
		End Get
	End Property

	Public Property tbFocusType As AirDataGridViewRowFocusType
		Set(value As AirDataGridViewRowFocusType)
			mFocusType = value
		End Set
		Get
			Return mFocusType
		End Get
	End Property
	Public ReadOnly Property tbMouseHover As Boolean
		Get
			Return mMouseEnter
		End Get
	End Property


	''' <summary>
	''' The Rectangle comes back boxed as Object, so callers must cast it back to Rectangle to use
	''' it.
	''' </summary>
	Public ReadOnly Property tbClipBounds As Object
		Get
			Return mClipBounds
		End Get
	End Property
	Public Property tbKey As String
		Get
			Return mKey
		End Get
		Set(value As String)
			mKey = value
		End Set
	End Property

	Public Event DoubleClick As System.EventHandler
	Public Event MouseEnter As System.EventHandler
	Public Event MouseLeave As System.EventHandler
	Public Event MouseMove As System.EventHandler(Of System.Windows.Forms.MouseEventArgs)
	Public Event MouseDown As System.EventHandler(Of System.Windows.Forms.MouseEventArgs)
	Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, rowBounds As Rectangle, rowIndex As Integer, rowState As DataGridViewElementStates, isFirstDisplayedRow As Boolean, isLastVisibleRow As Boolean)
		MyBase.Paint(graphics, clipBounds, rowBounds, rowIndex, rowState, isFirstDisplayedRow, isLastVisibleRow)
		' Subscribing happens here rather than at construction because DataGridView is Nothing
		' until the row belongs to a grid. Without the flag, each repaint would add another
		' handler and one grid event would reach this row several times.
		If mAddMouseEvent = False Then
			AddHandler DataGridView.MouseMove, AddressOf DataGridView_MouseMove
			AddHandler DataGridView.MouseDown, AddressOf DataGridView_MouseDown
			AddHandler DataGridView.DoubleClick, AddressOf DataGridView_DoubleClick
			mAddMouseEvent = True
		End If
		mClipBounds = clipBounds
	End Sub

	Private Sub DataGridView_MouseMove(sender As Object, e As MouseEventArgs)
		If DataGridView Is Nothing OrElse e.X < 0 OrElse e.Y < 0 Then
			Return
		End If
		Dim oInfo As DataGridView.HitTestInfo = DataGridView.HitTest(e.X, e.Y)
	End Sub

	Private Sub DataGridView_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
		If e.X < 0 OrElse e.Y < 0 Then
			Return
		End If
		Dim oInfo As DataGridView.HitTestInfo = DataGridView.HitTest(e.X, e.Y)
	End Sub

	Private Sub DataGridView_DoubleClick(sender As Object, e As EventArgs)
		' Every row of the grid hears the grid's double-click; only the row under the pointer
		' raises it, with the grid as sender rather than this row.
		If DataGridView Is Nothing Then
			Return
		End If
		' DoubleClick's EventArgs carries no position, so the cursor's screen position is
		' converted to grid client coordinates and hit-tested. For example, if the pointer is over
		' row 3, HitTest returns 3, and the row with Index 5 returns here. A double-click on the
		' column header gives RowIndex -1, so no row raises the event.
		Dim oPoint As Point = DataGridView.PointToClient(Control.MousePosition)
		If DataGridView.HitTest(oPoint.X, oPoint.Y).RowIndex <> Index Then
			Return
		End If
		RaiseEvent DoubleClick(DataGridView, New EventArgs())
	End Sub

	Protected Overrides Sub Dispose(disposing As Boolean)

		MyBase.Dispose(disposing)
	End Sub

	Public Sub RefreshRow()

	End Sub
End Class
