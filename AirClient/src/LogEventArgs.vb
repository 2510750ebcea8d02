''' <summary>
''' A state of the log package that LogHelper builds: the task's id, the state's language key and,
''' when it ends, the folder, whether it succeeded and the error.
''' </summary>
Public Class LogEventArgs : Inherits EventArgs
    Public ReadOnly Directory As String
    Public ReadOnly ID As Guid
    Public ReadOnly State As String
    Public ReadOnly IsSuccess As Boolean
    Public ReadOnly [Error] As Exception

    Public Sub New(ByVal id As Guid, ByVal state As String)
        Me.ID = id
        Me.State = state
    End Sub

    Public Sub New(ByVal directory As String, ByVal id As Guid, ByVal state As String, ByVal isSuccess As Boolean, Optional ByVal [Error] As Exception = Nothing)
        Me.New(id, state)
        Me.Directory = directory
        Me.IsSuccess = isSuccess
        Me.Error = [Error]
    End Sub
End Class
