''' <summary>
''' Event data that carries a text value and a location object.
''' </summary>
Public Class tbAnimationTabPageEventArgs
	Inherits EventArgs

	Private mText As String
	Private mLocation As Point

	Public Property Text() As String
       Public Property Location() As Object
   End Class
