''' <summary>
''' Comparer whose Compare reports every pair of objects as equal by always returning zero.
''' </summary>
Public Class AirDeviceComparer
    Implements IComparer

    Private sortOrderModifier As Integer

    Public Sub New()

    End Sub

    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        Return 0
    End Function
End Class
