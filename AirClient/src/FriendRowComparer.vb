' Provides a comparer for sorting that reports every pair of objects as equal by returning zero.
Imports System.Collections
Imports System.Windows.Forms
Public Class FriendRowComparer
    Implements IComparer
    Private sortOrderModifier As Int32

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Int32 Implements IComparer.Compare
        Return 0
    End Function


End Class
