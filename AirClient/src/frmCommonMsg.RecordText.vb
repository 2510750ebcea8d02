Partial Class frmCommonMsg

    ''' <summary>
    ''' Several records: one line each, cut to the most rows the pop-up shows. The text goes to lblContent.
    ''' </summary>
    Private Function MultiRecordString(listContent As List(Of CommonMsgContent)) As String
        Me.lblContent.Text = SimpleRecordString(String.Join(vbCrLf, listContent.Select(Function(c) c.Content)))
        Return Me.lblContent.Text
    End Function

    ''' <summary>
    ''' One record: the first rows up to ContentMaxRowCount; "..." ends a text that was cut.
    ''' </summary>
    Private Function SimpleRecordString(strContent As String) As String
        Dim rows = strContent.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr).Split(vbCr)
        If minContentMaxRowCount < 1 OrElse rows.Length <= minContentMaxRowCount Then
            Return strContent
        End If
        Return String.Join(vbCrLf, rows.Take(minContentMaxRowCount)) & "..."
    End Function

End Class
