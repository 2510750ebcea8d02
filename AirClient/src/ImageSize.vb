' Holds an image together with a size, and lets two such pairs be compared field by field through
' IEquatable.
Imports System.Drawing
Public Class ImageSize
    Implements IEquatable(Of ImageSize)

    Sub New(mImage As Image, mSize As Size)
        Me.mImage = mImage
        Me.mSize = mSize
    End Sub

    Property Image As Image
        Get
            Return mImage
        End Get
        Set(ByVal value As Image)
            mImage = value
        End Set
    End Property

    Property Size As Size
        Get
            Return mSize
        End Get
        Set(ByVal value As Size)
            mSize = value
        End Set
    End Property

    Public Overloads Function Equals(other As ImageSize) As Boolean Implements IEquatable(Of ImageSize).Equals
        If ReferenceEquals(Nothing, other)
			Return False
		End If
		If ReferenceEquals(Me, other)
			Return True
		End If
		' The shared Object.Equals handles Nothing on either side, so two pairs with no image
		' still match when their sizes agree.
		Return Equals(Me.mImage, other.mImage) AndAlso Equals(Me.mSize, other.mSize)
    End Function

    Private mImage As Image
    Private mSize As Size
End Class
