''' <summary>
''' Reads of the program's own databases.
''' </summary>
Public NotInheritable Class CommonHelper

    ''' <summary>The first column of the first row of the query, with its parameters; 0 when there is none.</summary>
    Public Shared Function GetSQLValue(strSql As String, db As IDbConnection, dicParam As Dictionary(Of String, Object)) As Integer
        Using cmd As IDbCommand = db.CreateCommand()
            cmd.CommandText = strSql
            For Each kv As KeyValuePair(Of String, Object) In dicParam
                Dim param As IDbDataParameter = cmd.CreateParameter()
                param.ParameterName = kv.Key
                param.Value = kv.Value
                cmd.Parameters.Add(param)
            Next
            Dim obj As Object = cmd.ExecuteScalar()
            Return If(obj Is Nothing OrElse IsDBNull(obj), 0, CInt(obj))
        End Using
    End Function

End Class
