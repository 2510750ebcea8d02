''' <summary>
''' Mirroring over USB failed; Error says why.
''' </summary>
Public Class AirMirroException
    Inherits Exception

    Public ReadOnly Property [Error] As AirErrorCode

    Public Sub New(code As AirErrorCode)
        MyBase.New(code.ToString())
        Me.Error = code
    End Sub
End Class
