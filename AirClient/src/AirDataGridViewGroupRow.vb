' A group header row that paints a background image and then one line of left-aligned, vertically
' centred text, both on top of the standard row painting. Several settings are typed Object and
' are converted when assigned. The drawing itself is done by the AirDataGridViewPaint helpers.
Imports System.Web
Imports quameVik.Components

Public Class AirDataGridViewGroupRow
	Inherits DataGridViewRow

	Dim mName As String
	Dim mBackgroundImage As Image
	Dim mFirstBackgroundImage As Image
	Dim mTextFont As Font
	Dim mTextColor As Color
	Dim mText As String

	Public Property tbName As String
		Get
			Return mName
		End Get
		Set(value As String)
			mName = value
		End Set
	End Property


	Public Property tbBackgroundImage As Object

		Set(value As Object)
			mBackgroundImage = value
		End Set
		Get
			Return mBackgroundImage
		End Get
	End Property
	''' <summary>
	''' The stored image is passed to DrawBackgroundSplit next to the main image, together with a
	''' flag that is True only for the row at Index 0.
	''' </summary>
	Public Property tbBackgroundSplit As Object

		Set(value As Object)
			mFirstBackgroundImage = value
		End Set
		Get
			Return mFirstBackgroundImage
		End Get
	End Property
	Public Property tbText As String

		Set(value As String)
			mText = value
		End Set
		Get
			Return mText
		End Get
	End Property
	Public Property tbTextFont As Object

		Set(value As Object)
			mTextFont = CType(value, Font)
		End Set
		Get
			Return mTextFont
		End Get
	End Property
	Public Property tbTextColor As Object

		Set(value As Object)
			' Assigning Nothing yields the default Color rather than failing.
			mTextColor = CType(value, Color)
		End Set
		Get
			Return mTextColor
		End Get
	End Property
	Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, rowBounds As Rectangle, rowIndex As Integer, rowState As DataGridViewElementStates, isFirstDisplayedRow As Boolean, isLastVisibleRow As Boolean)
		MyBase.Paint(graphics, clipBounds, rowBounds, rowIndex, rowState, isFirstDisplayedRow, isLastVisibleRow)
		' Without a main image no background is drawn at all, even when the second image is set;
		' the text below is still drawn.
		If mBackgroundImage IsNot Nothing Then
			AirDataGridViewPaint.DrawBackgroundSplit(graphics, rowBounds, mBackgroundImage, mFirstBackgroundImage, Index = 0)
		End If
		AirDataGridViewPaint.DrawString(graphics, rowBounds, mText, mTextFont, mTextColor,
				TextFlag:=TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
	End Sub

	Public Sub RefreshRow()

	End Sub
End Class
