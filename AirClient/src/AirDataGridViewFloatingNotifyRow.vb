' A notification row that carries an icon, title, content, source and time, plus a delete button
' whose hover and press state follows the grid's mouse activity. Each Paint removes and then
' re-adds this class's own MouseMove and MouseDown handlers on the grid, so the row keeps one
' subscription of each alongside the base class's handlers. Both handlers hit-test the pointer.
' When it is over this row they compare it with mDeleteRectangle, setting mDeleteState on movement
' and mDeleteMouseStates on a press, and MouseDown then invalidates the row.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports quameVik.Components
Imports System.Web

Public Class AirDataGridViewFloatingNotifyRow
	Inherits AirDataGridViewBaseRow


	''''''Icon
	Dim mIconCircleTop As Boolean

	Dim mFocusIconTopImage As Image
	Dim mIconTopImage As Image
	Dim mIcon As Image
	Dim mIconLeft As Integer
	Dim mIconTop As Integer
	Dim mIconSize As Size


	'''''''''''Title
	Dim mTitle As String
	Dim mTitleLeft As Integer
	Dim mTitleTop As Integer
	Dim mTitleRight As Integer
	Dim mTitleFont As Font
	Dim mTitleColor As Color
	Dim mFocusTitleColor As Color
	Dim mTitleNumber As Integer   ''''为了 大小写中英混合对齐

	''''''''内容
	Dim mContent As String
	Dim mContentTop As Integer
	Dim mContentLeft As Integer
	Dim mContentBotton As Integer
	Dim mContentRight As Integer
	Dim mContentFont As Font
	Dim mContentColor As Color
	Dim mFocusContentColor As Color

	'''''''''关闭按钮
	Dim mDeleteImage As Image
	Dim mFocusDeleteImage As Image
	''' <summary>
	''' Focus while the pointer is inside mDeleteRectangle on this row; Nomal anywhere else on the
	''' grid, including other rows.
	''' </summary>
	Dim mDeleteState As ImageState
	Dim mDeleteTop As Integer
	Dim mDeleteRight As Integer
	''' <summary>
	''' Compared with MouseEventArgs locations raised by the grid, so it is in grid client
	''' coordinates rather than row-relative ones.
	''' </summary>
	Dim mDeleteRectangle As Rectangle
	''' <summary>
	''' Set on a press on this row: Down inside the delete rectangle, Leave elsewhere on the row. A
	''' press on another row leaves it unchanged.
	''' </summary>
	Dim mDeleteMouseStates As MouseStates

	''''''''''来自
	Dim mFrom As String
	Dim mFromLeft As Integer
	Dim mFromBotton As Integer
	Dim mFromRight As Integer
	Dim mFromFont As Font
	Dim mFromColor As Color
	Dim mFocusFromColor As Color

	''''''''''时间
	Dim mTime As String
	Dim mTimeRight As Integer
	Dim mTimeBotton As Integer
	Dim mTimeFont As Font
	Dim mTimeColor As Color
	Dim mFocusTimeColor As Color

	Public Property tbIcon As Image
		Get
			Return mIcon
		End Get
		Set(value As Image)
			mIcon = value
		End Set
	End Property
	Public Property tbIconCircleTop As Boolean
		Get
			Return mIconCircleTop
		End Get
		Set(value As Boolean)
			mIconCircleTop = value
		End Set
	End Property
	Public Property tbTitle As String
		Get
			Return mTitle
		End Get
		Set(value As String)
			mTitle = value
		End Set
	End Property

	Public Property tbContent As String
		Get
			Return mContent
		End Get
		Set(value As String)
			mContent = value
		End Set
	End Property
	Public Property tbFrom As String
		Get
			Return mFrom
		End Get
		Set(value As String)
			mFrom = value
		End Set
	End Property

	Public Property tbTime As String
		Get
			Return mTime
		End Get
		Set(value As String)
			mTime = value
		End Set
	End Property

	Public Event DeleteEvent As System.EventHandler

	Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, rowBounds As Rectangle, rowIndex As Integer, rowState As DataGridViewElementStates, isFirstDisplayedRow As Boolean, isLastVisibleRow As Boolean)
		MyBase.Paint(graphics, clipBounds, rowBounds, rowIndex, rowState, isFirstDisplayedRow, isLastVisibleRow)
		' Removing a handler that is not attached does nothing, so this remove-then-add pair
		' leaves exactly one subscription per event, however many times the row repaints.
		RemoveHandler DataGridView.MouseMove, AddressOf DataGridView_MouseMove
		RemoveHandler DataGridView.MouseDown, AddressOf DataGridView_MouseDown
		AddHandler DataGridView.MouseMove, AddressOf DataGridView_MouseMove
		AddHandler DataGridView.MouseDown, AddressOf DataGridView_MouseDown
	End Sub

	Private Sub DataGridView_MouseMove(sender As Object, e As MouseEventArgs)
		' A row taken out of its grid loses DataGridView but can still receive the grid's events.
		' The sender identifies that grid, so the row detaches itself from it.
		If DataGridView Is Nothing Then
			Dim oGrid As System.Windows.Forms.DataGridView = TryCast(sender, System.Windows.Forms.DataGridView)
			If oGrid IsNot Nothing Then
				RemoveHandler oGrid.MouseMove, AddressOf DataGridView_MouseMove
				RemoveHandler oGrid.MouseDown, AddressOf DataGridView_MouseDown
			End If
			Return
		End If
		If e.X < 0 OrElse e.Y < 0 Then
			Return
		End If
		Dim oInfo As DataGridView.HitTestInfo = DataGridView.HitTest(e.X, e.Y)
		' Moving onto a neighbouring row resets the state to Nomal, which clears the hover when
		' the pointer leaves through another row.
		If oInfo.RowIndex = Index Then
			If mDeleteRectangle.Contains(e.Location) = True Then
				mDeleteState = ImageState.Focus

			Else
				mDeleteState = ImageState.Nomal
			End If
		Else

			mDeleteState = ImageState.Nomal
		End If
	End Sub

	Private Sub DataGridView_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
		If e.X < 0 OrElse e.Y < 0 Then
			Return
		End If
		Dim oInfo As DataGridView.HitTestInfo = DataGridView.HitTest(e.X, e.Y)
		If oInfo.RowIndex = Index Then
			If mDeleteRectangle.Contains(e.Location) = True Then
				mDeleteMouseStates = MouseStates.Down
			Else
				mDeleteMouseStates = MouseStates.Leave
			End If
			' Invalidating makes the grid call Paint for this row again, which redraws the row and
			' re-attaches its handlers.
			DataGridView.InvalidateRow(Index)
		End If
	End Sub
End Class
